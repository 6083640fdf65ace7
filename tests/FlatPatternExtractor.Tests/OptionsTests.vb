Imports System.Threading

Public Class OptionsTests
    Implements IDisposable

    Private ReadOnly m_culture As CultureInfo = Thread.CurrentThread.CurrentCulture

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        With FlatPatternExtractor.My.Settings
            ' As a start of the host reads them (on a first start, the defaults); the layer lists
            ' are then changed in place, as the dialog does.
            .Reload()
            .Destination_folder = "saved"
            .ExportFormatSelected = "AutoCAD R12 DXF"
            .SimplifySplines = False
            .SplineTolerance = "0.5"
            Fill(.LayersNames, "OUTER", "BEND")
            Fill(.LayersValues, "Outer", "Bend")
            Fill(.LayersStatus, "Include", "Include")
            .sout = ""
        End With
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Thread.CurrentThread.CurrentCulture = m_culture
    End Sub

    Private Shared Sub Fill(ByVal collection As StringCollection, ByVal ParamArray values As String())
        collection.Clear()
        collection.AddRange(values)
    End Sub

    ''' <summary>Opens the dialog as the Options button does, without blocking.</summary>
    Private Shared Function OpenDialog() As OptionDialog
        Dim dialog As New OptionDialog
        dialog.Show()
        Return dialog
    End Function

    <Fact>
    Public Sub OK_SavesTheControlsAndTheExportString()
        Dim dialog As OptionDialog = OpenDialog()
        dialog.Tb_Dxf_folder.Text = "/tmp/flat"
        dialog.ComboBox_filetypes_version.SelectedItem = "AutoCAD 2000 DXF"
        dialog.CheckBox_simplify.Checked = True
        dialog.TextBox_spl_tol.Text = "0.01"
        dialog.DataGridView1.Rows(1).Cells(2).Value = False

        dialog.OK_Button.PerformClick()

        Const expected As String = "FLAT PATTERN DXF?AcadVersion=2000&OUTER=Outer&BEND=Bend&InvisibleLayers=Bend&SimplifySplines=True&SplineTolerance=0.01"
        ' Read back from the saved user settings, as the next start of the host does.
        FlatPatternExtractor.My.Settings.Reload()
        With FlatPatternExtractor.My.Settings
            Assert.Equal(expected, .sout)
            Assert.Equal("/tmp/flat", .Destination_folder)
            Assert.Equal("AutoCAD 2000 DXF", .ExportFormatSelected)
            Assert.True(.SimplifySplines)
            Assert.Equal({"Include", "Exclude"}, .LayersStatus.Cast(Of String))
        End With
    End Sub

    <Fact>
    Public Sub Cancel_SavesNothing()
        Dim dialog As OptionDialog = OpenDialog()
        dialog.Tb_Dxf_folder.Text = "/tmp/other"
        dialog.ComboBox_filetypes_version.SelectedItem = "AutoCAD 2010 DXF"
        dialog.DataGridView1.Rows(0).Cells(2).Value = False

        dialog.Cancel_Button.PerformClick()

        With FlatPatternExtractor.My.Settings
            Assert.Equal("saved", .Destination_folder)
            Assert.Equal("AutoCAD R12 DXF", .ExportFormatSelected)
            Assert.Equal({"Include", "Include"}, .LayersStatus.Cast(Of String))
            Assert.Equal("", .sout)
        End With
    End Sub

    <Fact>
    Public Sub Load_ShowsTheSavedValuesAndTheToleranceWithTheCulturesSeparator()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("fr-FR")
        Fill(FlatPatternExtractor.My.Settings.LayersStatus, "Include", "Exclude")

        Dim dialog As OptionDialog = OpenDialog()

        Assert.Equal("0,5", dialog.TextBox_spl_tol.Text)
        Assert.Equal("saved", dialog.Tb_Dxf_folder.Text)
        Assert.Equal("AutoCAD R12 DXF", dialog.ComboBox_filetypes_version.SelectedItem)
        Assert.Equal(12, dialog.ComboBox_filetypes_version.Items.Count)
        Assert.Equal("Bend", dialog.DataGridView1.Rows(1).Cells(1).Value)
        Assert.Equal({True, False}, {dialog.DataGridView1.Rows(0).Cells(2).Value, dialog.DataGridView1.Rows(1).Cells(2).Value})
        dialog.Close()
    End Sub

    <Fact>
    Public Sub BuildSout_JoinsTheExcludedLayersAndWritesTheToleranceWithTheCulturesSeparator()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("fr-FR")
        Fill(FlatPatternExtractor.My.Settings.LayersStatus, "Exclude", "EXCLUDE")

        Dim sout As String = New OptionDialog().build_Sout()

        Assert.Equal("FLAT PATTERN DXF?AcadVersion=R12&OUTER=Outer&BEND=Bend&InvisibleLayers=Outer;Bend&SimplifySplines=False&SplineTolerance=0,5", sout)
        Assert.Equal("0,5", FlatPatternExtractor.My.Settings.SplineTolerance)
    End Sub

    <Fact>
    Public Sub BuildSout_WithNoLayerExcluded_LeavesInvisibleLayersEmpty()
        Assert.Contains("&InvisibleLayers=&SimplifySplines=False&", New OptionDialog().build_Sout())
    End Sub

End Class
