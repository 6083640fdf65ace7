' Settings and the export counters are shared by the add-in: the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class LoadTests

    Private Shared Function Activate(ByVal app As Inventor.Application, ByVal firstTime As Boolean) As StandardAddInServer
        FlatPatternExtractor.My.Settings.MustUpgrade = False
        Dim addIn As New StandardAddInServer
        addIn.Activate(New Inventor.ApplicationAddInSite With {.Application = app}, firstTime)
        Return addIn
    End Function

    Private Shared Function ButtonNames(ByVal controls As Inventor.CommandControls) As String()
        Return controls.ConvertAll(Function(b) b.DisplayName).ToArray()
    End Function

    <Fact>
    Public Sub Activate_PutsPanelWithBothButtonsAfterTheAddInsTabsLastPanel()
        Dim app As New Inventor.Application
        Dim panels As Inventor.RibbonPanels = app.UserInterfaceManager.Ribbons("Assembly").RibbonTabs("id_AddInsTab").RibbonPanels
        panels.Add("First", "id_first", "")
        panels.Add("Last", "id_last", "")

        Activate(app, True)

        Assert.Equal(3, panels.Count)
        Assert.Equal("id_last", panels(2).InternalName)
        Assert.Equal("Flat Pattern Extractor (Free)", panels(3).DisplayName)
        Assert.Equal({"Flat Pattern Extractor Options", "Extract Dxf/Dwg"}, ButtonNames(panels(3).CommandControls))
        Assert.Empty(app.UserInterfaceManager.CommandBars)
    End Sub

    <Fact>
    Public Sub Activate_InTheClassicInterface_PutsBothButtonsOnAVisibleToolbar()
        Dim app As New Inventor.Application
        app.UserInterfaceManager.InterfaceStyle = Inventor.InterfaceStyleEnum.kClassicInterface

        Activate(app, True)

        Dim bar As Inventor.CommandBar = Assert.Single(app.UserInterfaceManager.CommandBars)
        Assert.Equal("Flat Pattern Extractor (Free)", bar.DisplayName)
        Assert.True(bar.Visible)
        Assert.Equal({"Flat Pattern Extractor Options", "Extract Dxf/Dwg"}, ButtonNames(bar.Controls))
        Assert.Equal(0, app.UserInterfaceManager.Ribbons("Assembly").RibbonTabs("id_AddInsTab").RibbonPanels.Count)
    End Sub

    <Fact>
    Public Sub Activate_OnALaterLoad_AddsNothing()
        Dim app As New Inventor.Application

        Activate(app, False)

        Assert.Equal(0, app.UserInterfaceManager.Ribbons("Assembly").RibbonTabs("id_AddInsTab").RibbonPanels.Count)
        Assert.Empty(app.UserInterfaceManager.CommandBars)
    End Sub

End Class
