''' <summary>
''' Shows the add-in's own title, version, copyright, company and description.
''' </summary>
Public Class RALNOTRA_AboutBox1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Dim info As New ApplicationServices.AssemblyInfo(GetType(RALNOTRA_AboutBox1).Assembly)
        Dim OKButton As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom}
        Controls.Add(New Label With {.Dock = DockStyle.Fill, .Padding = New Padding(10),
            .Text = info.Title & vbCrLf & "Version " & info.Version.ToString & vbCrLf & info.Copyright & vbCrLf & info.CompanyName & vbCrLf & vbCrLf & info.Description})
        Controls.Add(OKButton)
        AcceptButton = OKButton
        Text = "About " & info.Title
        ClientSize = New Size(400, 180)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
    End Sub
End Class
