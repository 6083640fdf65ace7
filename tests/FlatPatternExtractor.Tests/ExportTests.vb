Public Class ExportTests
    Implements IDisposable

    Private Const SheetMetal As String = "{9C464203-9BAE-11D3-8BAD-0060B0CE6BB4}"
    Private ReadOnly m_folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly m_out As String = Path.Combine(m_folder, "out")
    Private ReadOnly m_log As String = Path.Combine(m_out, "Batch_FlatPattern Extractor_error.txt")

    Public Sub New()
        Directory.CreateDirectory(m_out)
        FlatPatternExtractor.My.Settings.Destination_folder = m_out
        FlatPatternExtractor.My.Settings.sout = "FLAT PATTERN DXF?AcadVersion=2000&SimplifySplines=False"
        nb_dxf = 0
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(m_folder, True)
    End Sub

    ''' <summary>Writes a stand-in document: an assembly's lines, or a part's SubType.</summary>
    Private Sub Save(ByVal name As String, ByVal ParamArray lines As String())
        File.WriteAllLines(Path.Combine(m_folder, name), lines)
    End Sub

    ''' <summary>Runs the export as the Extract button does, after cleaning the log.</summary>
    Private Sub Export(ByVal assembly As String)
        cleanlog(m_log)
        export_this_iam(New Inventor.Document(Path.Combine(m_folder, assembly)), "", "", "", New Inventor.Application)
    End Sub

    <Theory>
    <InlineData("FLAT PATTERN DXF?AcadVersion=2000&", ".dxf")>
    <InlineData("FLAT PATTERN DWG?AcadVersion=2010&", ".dwg")>
    Public Sub Export_WritesEachSheetMetalPartOnceIncludingSubAssemblies(ByVal sout As String, ByVal extension As String)
        FlatPatternExtractor.My.Settings.sout = sout
        Save("Top.iam", "Sub.iam", "Bracket.ipt", "Bracket.ipt", "Shaft.ipt")
        Save("Sub.iam", "Cover.ipt")
        Save("Bracket.ipt", SheetMetal)
        Save("Cover.ipt", SheetMetal)
        Save("Shaft.ipt", "{4D29B490-49B2-11D0-93C3-7E0706000000}")

        Export("Top.iam")

        Assert.Equal(2, nb_dxf)
        Assert.Equal(0, nb_err)
        Assert.Equal({"Bracket" & extension, "Cover" & extension}, Directory.GetFiles(m_out, "*" & extension).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n))
        Assert.StartsWith(sout, File.ReadAllText(Path.Combine(m_out, "Bracket" & extension)))
    End Sub

    <Fact>
    Public Sub Export_StopsAtTheFreeEditionsTwentyFiles()
        Dim parts As New List(Of String)
        For i As Integer = 1 To 25
            parts.Add("Part" & i & ".ipt")
            Save(parts.Last, SheetMetal)
        Next
        Save("Big.iam", parts.ToArray())

        Export("Big.iam")

        Assert.Equal(20, nb_dxf)
        Assert.Equal(20, Directory.GetFiles(m_out, "*.dxf").Length)
    End Sub

    <Fact>
    Public Sub Export_LogsAndCountsAPartThatCantBeWrittenAndGoesOn()
        Save("Top.iam", "Bad.ipt", "Good.ipt")
        Save("Bad.ipt", SheetMetal)
        Save("Good.ipt", SheetMetal)
        Directory.CreateDirectory(Path.Combine(m_out, "Bad.dxf"))
        File.WriteAllText(m_log, "an earlier run's error" & vbCrLf)

        Export("Top.iam")

        Assert.Equal(1, nb_err)
        Assert.Equal(1, nb_dxf)
        Assert.True(File.Exists(Path.Combine(m_out, "Good.dxf")))
        Dim logged As String = Assert.Single(File.ReadAllLines(m_log))
        Assert.Contains("Bad.ipt", logged)
    End Sub

End Class
