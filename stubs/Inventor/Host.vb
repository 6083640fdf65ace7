' Stands in for Inventor's program: Inventor.exe <manifest.addin> <document> [classic] opens the
' document, loads the add-in the manifest names, activates it and shows the buttons it put on its
' panel or toolbar; a click runs the command, closing the window deactivates the add-in.
Imports System.Windows.Forms

Public Module Host
    Public Sub Main(ByVal args As String())
        Dim app As New Application With {.ActiveDocument = New Document(args(1))}
        If args.Length > 2 AndAlso args(2) = "classic" Then app.UserInterfaceManager.InterfaceStyle = InterfaceStyleEnum.kClassicInterface

        Dim manifest As New System.Xml.XmlDocument
        manifest.Load(args(0))
        Dim classId As New Guid(manifest.SelectSingleNode("/Addin/ClassId").InnerText)
        Dim dll As String = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(System.IO.Path.GetFullPath(args(0))), manifest.SelectSingleNode("/Addin/Assembly").InnerText)
        Dim addInType As Type = Array.Find(Reflection.Assembly.LoadFrom(dll).GetTypes(), Function(t) t.GUID = classId)
        Dim addIn As ApplicationAddInServer = CType(Activator.CreateInstance(addInType), ApplicationAddInServer)
        addIn.Activate(New ApplicationAddInSite With {.Application = app}, True)

        Dim window As New Form With {.Text = "Inventor (stand-in) - " & System.IO.Path.GetFileName(app.ActiveDocument.FullFileName), .Width = 600, .Height = 200}
        Dim bar As New FlowLayoutPanel With {.Dock = DockStyle.Fill}
        Dim panels As RibbonPanels = app.UserInterfaceManager.Ribbons("Assembly").RibbonTabs("id_AddInsTab").RibbonPanels
        For i As Integer = 1 To panels.Count
            AddGroup(bar, panels(i).DisplayName, panels(i).CommandControls)
        Next
        For Each commandBar As CommandBar In app.UserInterfaceManager.CommandBars
            If commandBar.Visible Then AddGroup(bar, commandBar.DisplayName & " (toolbar)", commandBar.Controls)
        Next
        window.Controls.Add(bar)
        AddHandler window.FormClosed,
            Sub()
                Console.WriteLine("Deactivate")
                Try
                    addIn.Deactivate()
                Catch ex As Exception
                    Console.WriteLine("Deactivate threw " & ex.GetType.Name & ": " & ex.Message)
                End Try
            End Sub
        System.Windows.Forms.Application.Run(window)
    End Sub

    Private Sub AddGroup(ByVal bar As FlowLayoutPanel, ByVal title As String, ByVal controls As CommandControls)
        Dim group As New GroupBox With {.Text = title, .Width = 560, .Height = 70}
        Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Fill}
        For Each definition As ButtonDefinition In controls
            Dim button As New Button With {.Text = definition.DisplayName, .AutoSize = True}
            AddHandler button.Click, Sub() definition.Execute()
            buttons.Controls.Add(button)
        Next
        group.Controls.Add(buttons)
        bar.Controls.Add(group)
    End Sub
End Module
