' Lets the user edit the stored export options (spline simplification, spline tolerance,
' destination folder, export format and a per-layer table) and turns them into one query-style
' string. Load copies the settings into the controls, and OK copies them back and saves them. OK
' then calls build_Sout, which reads only from My.Settings, so the settings must be saved first.
' The layer table is kept as three parallel collections (LayersNames, LayersValues, LayersStatus)
' that must stay the same length and order.
Imports System.Globalization

Public Class OptionDialog


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Me.DialogResult = Windows.Forms.DialogResult.OK

        My.Settings.SimplifySplines = CheckBox_simplify.Checked
        My.Settings.SplineTolerance = TextBox_spl_tol.Text
        My.Settings.Destination_folder = Tb_Dxf_folder.Text

        ' The grid must be written back before build_Sout runs, because build_Sout builds its
        ' layer section from the settings collections and not from the grid.
        save_DataGridView()


        My.Settings.ExportFormatSelected = ComboBox_filetypes_version.Text

        My.Settings.Save()
        ' The return value is ignored here; the built string reaches other code through
        ' My.Settings.sout, which build_Sout saves.
        build_Sout()

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub OptionDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = My.Resources.ralnotra

        CheckBox_simplify.Checked = My.Settings.SimplifySplines
        ' The tolerance is stored as text, so its decimal mark is rewritten to match the current
        ' culture. For example, a saved "0.01" shows as "0,01" where the separator is ",". With
        ' any other separator the text box is left unchanged.
        Dim separator As String = NumberFormatInfo.CurrentInfo.NumberDecimalSeparator
        If separator = "," Then
            TextBox_spl_tol.Text = My.Settings.SplineTolerance.Replace(".", separator)
        ElseIf separator = "." Then
            TextBox_spl_tol.Text = My.Settings.SplineTolerance.Replace(",", ".")
        End If
        Tb_Dxf_folder.Text = My.Settings.Destination_folder


        fill_combobox_filetypes_list()

        fill_DataGridView()

    End Sub

    Private Sub fill_combobox_filetypes_list()
        ' Any failing step, such as a missing option collection, is skipped without notice, so the
        ' combo box may end up partly filled.
        On Error Resume Next

        Dim array_size As Integer
        array_size = My.Settings.ExportFormatOption.Count

        ComboBox_filetypes_version.Items.Clear()

        For i As Integer = 0 To array_size - 1
            ComboBox_filetypes_version.Items.Add(My.Settings.ExportFormatOption(i))
        Next

        ComboBox_filetypes_version.Text = My.Settings.ExportFormatSelected

    End Sub

    Private Sub fill_DataGridView()
        On Error Resume Next

        Dim array_size As Integer
        DataGridView1.Rows.Clear()

        array_size = My.Settings.LayersNames.Count
        ' One row is added and then copied, giving array_size rows in total. For example, with 3
        ' layers there is 1 row plus 2 copies.
        DataGridView1.Rows.Add()
        DataGridView1.Rows.AddCopies(0, array_size - 1)

        For i As Integer = 0 To array_size - 1
            DataGridView1.Rows.Item(i).Cells(0).Value = My.Settings.LayersNames.Item(i)
            DataGridView1.Rows.Item(i).Cells(1).Value = My.Settings.LayersValues.Item(i)
            DataGridView1.Rows.Item(i).Cells(1).ToolTipText = "Double Click on Layer Name Item to rename layers"
            ' The match is a case-sensitive substring test on "Include"; any other status shows as
            ' unchecked.
            If My.Settings.LayersStatus.Item(i).Contains("Include") Then
                DataGridView1.Rows.Item(i).Cells(2).Value = True
            Else
                DataGridView1.Rows.Item(i).Cells(2).Value = False
            End If
        Next
    End Sub

    Private Sub save_DataGridView()
        On Error Resume Next
        Dim array_size As Integer
        array_size = DataGridView1.Rows.Count
        ' The three collections are cleared and rebuilt from the grid rows in order, which keeps
        ' the same index aligned across all three. A checked cell is saved as "Include" and
        ' anything else as "Exclude".
        My.Settings.LayersNames.Clear()
        My.Settings.LayersValues.Clear()
        My.Settings.LayersStatus.Clear()

        For i As Integer = 0 To array_size - 1

            My.Settings.LayersNames.Add(DataGridView1.Rows.Item(i).Cells(0).Value)
            My.Settings.LayersValues.Add(DataGridView1.Rows.Item(i).Cells(1).Value)
            If DataGridView1.Rows.Item(i).Cells(2).Value = True Then
                My.Settings.LayersStatus.Add("Include")
            Else
                My.Settings.LayersStatus.Add("Exclude")
            End If
        Next
    End Sub

    Private Sub Bt_browse_dxf_dest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_browse_dxf_dest.Click

        FolderBrowserDialog1.SelectedPath = Tb_Dxf_folder.Text
        FolderBrowserDialog1.ShowDialog()
        If FolderBrowserDialog1.SelectedPath <> "" Then
            Tb_Dxf_folder.Text = FolderBrowserDialog1.SelectedPath
        End If

    End Sub

    Public Function build_Sout() As String

        build_Sout = ""
        Dim mystring As String = ""
        Dim separator As String
        Dim lt As Integer
        ' Each known format gives a prefix ending in "&". An unknown format shows an error, leaves
        ' the prefix empty, and the rest of the string is still built.
        Select Case My.Settings.ExportFormatSelected

            Case "AutoCAD 2014 Drawing (dwg)"
                mystring = "FLAT PATTERN DWG?AcadVersion=2014&"
            Case "AutoCAD 2013 Drawing (dwg)"
                mystring = "FLAT PATTERN DWG?AcadVersion=2013&"

            Case "AutoCAD 2010 Drawing (dwg)"
                mystring = "FLAT PATTERN DWG?AcadVersion=2010&"

            Case "AutoCAD 2007 Drawing (dwg)"
                mystring = "FLAT PATTERN DWG?AcadVersion=2007&"

            Case "AutoCAD 2004 Drawing (dwg)"
                mystring = "FLAT PATTERN DWG?AcadVersion=2004&"

            Case "AutoCAD 2000 Drawing (dwg)"
                mystring = "FLAT PATTERN DWG?AcadVersion=2000&"
            Case "AutoCAD 2013 DXF"
                mystring = "FLAT PATTERN DXF?AcadVersion=2013&"

            Case "AutoCAD 2010 DXF"
                mystring = "FLAT PATTERN DXF?AcadVersion=2010&"

            Case "AutoCAD 2007 DXF"
                mystring = "FLAT PATTERN DXF?AcadVersion=2007&"

            Case "AutoCAD 2004 DXF"
                mystring = "FLAT PATTERN DXF?AcadVersion=2004&"

            Case "AutoCAD 2000 DXF"
                mystring = "FLAT PATTERN DXF?AcadVersion=2000&"

            Case "AutoCAD R12 DXF"
                mystring = "FLAT PATTERN DXF?AcadVersion=R12&"

            Case Else
                MsgBox("A problem occured while saving the file format parameter!", MsgBoxStyle.Critical)
        End Select
        lt = My.Settings.LayersNames.Count

        ' Each layer adds "Name=Value&". For example, names Bend and Outer with values B and O
        ' give "Bend=B&Outer=O&".
        For i As Integer = 0 To lt - 1
            mystring = mystring & My.Settings.LayersNames.Item(i) & "="
            mystring = mystring & My.Settings.LayersValues.Item(i) & "&"
        Next

        mystring = mystring & "InvisibleLayers="
        ' The values of excluded layers are joined with ";". The trailing ";" is cut off below,
        ' then "&" is added. For example, with both layers excluded the result is
        ' "InvisibleLayers=B;O&".
        For i As Integer = 0 To lt - 1
            If My.Settings.LayersStatus.Item(i).ToUpper.Contains("EXCLUDE") Then
                mystring = mystring & My.Settings.LayersValues.Item(i) & ";"
            End If
        Next
        If mystring.EndsWith(";") Then
            mystring = mystring.Substring(0, mystring.Length - 1)
        End If
        mystring = mystring & "&"
        If mystring.EndsWith("InvisibleLayers =&") Then
            mystring = mystring.Replace("InvisibleLayers =&", "")
        End If

        If My.Settings.SimplifySplines Then
            mystring = mystring & "SimplifySplines=True&"
        Else
            mystring = mystring & "SimplifySplines=False&"
        End If

        ' The tolerance is converted to the culture's decimal mark and saved before it is
        ' appended, so a stored "0,01" becomes "0.01" under a "." culture. The tolerance ends the
        ' string, so it has no trailing "&".
        separator = NumberFormatInfo.CurrentInfo.NumberDecimalSeparator

        If separator = "," Then
            My.Settings.SplineTolerance = My.Settings.SplineTolerance.Replace(".", ",")
            My.Settings.Save()
        End If
        If separator = "." Then
            My.Settings.SplineTolerance = My.Settings.SplineTolerance.Replace(",", ".")
            My.Settings.Save()
        End If

        mystring = mystring & "SplineTolerance=" & My.Settings.SplineTolerance

        build_Sout = mystring

        ' The finished string is also kept in settings and saved, so it can be used later without
        ' opening this dialog.
        My.Settings.sout = mystring

        My.Settings.Save()

    End Function

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' The about box is shown modally, so this dialog waits until it is closed.
        Dim about As New RALNOTRA_AboutBox1
        about.ShowDialog()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        ' The path is built from the application folder with forward slashes and opened through
        ' the shell. Any exception, including a missing file, shows the not-found message.
        Try
            Dim path As String
            path = My.Application.Info.DirectoryPath
            path = path.Replace("\", "/")
            path &= "/Documentation/helpfile.html"
            System.Diagnostics.Process.Start(path)
        Catch ex As Exception
            MsgBox("Help file not found!")
        End Try
    End Sub
End Class
