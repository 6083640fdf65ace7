Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property SimplifySplines() As Boolean
            Get
                Return CType(Me("SimplifySplines"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SimplifySplines") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0.01")> _
        Public Property SplineTolerance() As String
            Get
                Return CType(Me("SplineTolerance"), String)
            End Get
            Set(ByVal value As String)
                Me("SplineTolerance") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Destination_folder() As String
            Get
                Return CType(Me("Destination_folder"), String)
            End Get
            Set(ByVal value As String)
                Me("Destination_folder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("AutoCAD 2000 DXF")> _
        Public Property ExportFormatSelected() As String
            Get
                Return CType(Me("ExportFormatSelected"), String)
            End Get
            Set(ByVal value As String)
                Me("ExportFormatSelected") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("<ArrayOfString><string>AutoCAD 2014 Drawing (dwg)</string><string>AutoCAD 2013 Drawing (dwg)</string><string>AutoCAD 2010 Drawing (dwg)</string><string>AutoCAD 2007 Drawing (dwg)</string><string>AutoCAD 2004 Drawing (dwg)</string><string>AutoCAD 2000 Drawing (dwg)</string><string>AutoCAD 2013 DXF</string><string>AutoCAD 2010 DXF</string><string>AutoCAD 2007 DXF</string><string>AutoCAD 2004 DXF</string><string>AutoCAD 2000 DXF</string><string>AutoCAD R12 DXF</string></ArrayOfString>")> _
        Public Property ExportFormatOption() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("ExportFormatOption"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set(ByVal value As Global.System.Collections.Specialized.StringCollection)
                Me("ExportFormatOption") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("<ArrayOfString><string>OuterProfileLayer</string><string>InteriorProfilesLayer</string><string>FeatureProfilesUpLayer</string><string>FeatureProfilesDownLayer</string><string>BendUpLayer</string><string>BendDownLayer</string><string>ToolCenterUpLayer</string><string>ToolCenterDownLayer</string><string>ArcCentersLayer</string><string>TangentLayer</string><string>TangentRollLinesLayer</string><string>RollLinesLayer</string><string>AltRepFrontLayer</string><string>AltRepBackLayer</string><string>UnconsumedSketchesLayer</string></ArrayOfString>")> _
        Public Property LayersNames() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("LayersNames"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set(ByVal value As Global.System.Collections.Specialized.StringCollection)
                Me("LayersNames") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("<ArrayOfString><string>IV_OUTER_PROFILE</string><string>IV_INTERIOR_PROFILES</string><string>IV_FEATURE_PROFILES</string><string>IV_FEATURE_PROFILES_DOWN</string><string>IV_BEND</string><string>IV_BEND_DOWN</string><string>IV_TOOL_CENTER</string><string>IV_TOOL_CENTER_DOWN</string><string>IV_ARC_CENTERS</string><string>IV_TANGENT</string><string>IV_ROLL_TANGENT</string><string>IV_ROLL</string><string>IV_ALTREP_FRONT</string><string>IV_ALTREP_BACK</string><string>IV_UNCONSUMED_SKETCHES</string></ArrayOfString>")> _
        Public Property LayersValues() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("LayersValues"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set(ByVal value As Global.System.Collections.Specialized.StringCollection)
                Me("LayersValues") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("<ArrayOfString><string>Include</string><string>Include</string><string>Include</string><string>Include</string><string>Include</string><string>Include</string><string>Include</string><string>Include</string><string>Include</string><string>Include</string><string>Include</string><string>Include</string><string>Include</string><string>Include</string><string>Include</string></ArrayOfString>")> _
        Public Property LayersStatus() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("LayersStatus"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set(ByVal value As Global.System.Collections.Specialized.StringCollection)
                Me("LayersStatus") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("FLAT PATTERN DXF?AcadVersion=2000&OuterProfileLayer=IV_OUTER_PROFILE&InteriorProfilesLayer=IV_INTERIOR_PROFILES&FeatureProfilesUpLayer=IV_FEATURE_PROFILES&FeatureProfilesDownLayer=IV_FEATURE_PROFILES_DOWN&BendUpLayer=IV_BEND&BendDownLayer=IV_BEND_DOWN&ToolCenterUpLayer=IV_TOOL_CENTER&ToolCenterDownLayer=IV_TOOL_CENTER_DOWN&ArcCentersLayer=IV_ARC_CENTERS&TangentLayer=IV_TANGENT&TangentRollLinesLayer=IV_ROLL_TANGENT&RollLinesLayer=IV_ROLL&AltRepFrontLayer=IV_ALTREP_FRONT&AltRepBackLayer=IV_ALTREP_BACK&UnconsumedSketchesLayer=IV_UNCONSUMED_SKETCHES&InvisibleLayers=&SimplifySplines=False&SplineTolerance=0.01")> _
        Public Property sout() As String
            Get
                Return CType(Me("sout"), String)
            End Get
            Set(ByVal value As String)
                Me("sout") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property MustUpgrade() As Boolean
            Get
                Return CType(Me("MustUpgrade"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("MustUpgrade") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.FlatPatternExtractor.My.MySettings
            Get
                Return Global.FlatPatternExtractor.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
