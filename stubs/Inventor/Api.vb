' Stands in for Inventor, which can't run here: the API types that FlatPatternExtractor calls,
' with only the members it calls. Documents are plain text files (see Document).

Public Interface ApplicationAddInServer
    Sub Activate(ByVal AddInSiteObject As ApplicationAddInSite, ByVal FirstTime As Boolean)
    Sub Deactivate()
    ReadOnly Property Automation As Object
    Sub ExecuteCommand(ByVal CommandID As Integer)
End Interface

Public Class ApplicationAddInSite
    Public Property Application As Application
End Class

Public Class Application
    Public Property ActiveDocument As Document
    Public ReadOnly Property CommandManager As New CommandManager
    Public ReadOnly Property UserInterfaceManager As New UserInterfaceManager
End Class

Public Class CommandManager
    Public ReadOnly Property ControlDefinitions As New ControlDefinitions
End Class

Public Class ControlDefinitions
    Public Function AddButtonDefinition(ByVal DisplayName As String, ByVal InternalName As String, ByVal Classification As CommandTypesEnum, Optional ByVal ClientId As Object = Nothing, Optional ByVal DescriptionText As String = "", Optional ByVal ToolTipText As String = "", Optional ByVal StandardIcon As Object = Nothing, Optional ByVal LargeIcon As Object = Nothing, Optional ByVal ButtonDisplay As ButtonDisplayEnum = ButtonDisplayEnum.kDisplayTextInLearningMode) As ButtonDefinition
        Return New ButtonDefinition With {.DisplayName = DisplayName, .InternalName = InternalName}
    End Function
End Class

Public Class ButtonDefinition
    Public Property DisplayName As String
    Public Property InternalName As String
    Public Event OnExecute(ByVal Context As NameValueMap)

    Public Sub Execute()
        RaiseEvent OnExecute(New NameValueMap)
    End Sub
End Class

Public Class NameValueMap
End Class

Public Class UserInterfaceManager
    Public Property InterfaceStyle As InterfaceStyleEnum = InterfaceStyleEnum.kRibbonInterface
    Public ReadOnly Property Ribbons As New Dictionary(Of String, Ribbon) From {{"Assembly", New Ribbon}}
    Public ReadOnly Property CommandBars As New CommandBars
End Class

Public Class Ribbon
    Public ReadOnly Property RibbonTabs As New Dictionary(Of String, RibbonTab) From {{"id_AddInsTab", New RibbonTab}}
End Class

Public Class RibbonTab
    Public ReadOnly Property RibbonPanels As New RibbonPanels
End Class

''' <summary>The panels of a tab in their order; Item is 1-based.</summary>
Public Class RibbonPanels
    Private ReadOnly m_panels As New List(Of RibbonPanel)

    Public ReadOnly Property Count As Integer
        Get
            Return m_panels.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Index As Integer) As RibbonPanel
        Get
            Return m_panels(Index - 1)
        End Get
    End Property

    ''' <summary>Puts the panel after (or before) the target panel; with no such panel, last.</summary>
    Public Function Add(ByVal DisplayName As String, ByVal InternalName As String, ByVal ClientId As String, Optional ByVal TargetPanelInternalName As String = "", Optional ByVal InsertBeforeTargetPanel As Boolean = False) As RibbonPanel
        Dim panel As New RibbonPanel With {.DisplayName = DisplayName, .InternalName = InternalName}
        Dim target As Integer = m_panels.FindIndex(Function(p) p.InternalName = TargetPanelInternalName)
        If target < 0 Then
            m_panels.Add(panel)
        Else
            m_panels.Insert(If(InsertBeforeTargetPanel, target, target + 1), panel)
        End If
        Return panel
    End Function
End Class

Public Class RibbonPanel
    Public Property DisplayName As String
    Public Property InternalName As String
    Public ReadOnly Property CommandControls As New CommandControls
End Class

''' <summary>The buttons of a panel or a toolbar, in their order.</summary>
Public Class CommandControls
    Inherits List(Of ButtonDefinition)

    Public Sub AddButton(ByVal ButtonDefinition As ButtonDefinition, Optional ByVal UseLargeIcon As Object = Nothing, Optional ByVal ShowText As Object = Nothing)
        Add(ButtonDefinition)
    End Sub
End Class

Public Class CommandBars
    Inherits List(Of CommandBar)

    Public Shadows Function Add(ByVal DisplayName As String, ByVal InternalName As String, ByVal BarType As CommandBarTypeEnum, ByVal ClientId As String) As CommandBar
        Dim bar As New CommandBar With {.DisplayName = DisplayName}
        MyBase.Add(bar)
        Return bar
    End Function
End Class

Public Class CommandBar
    Public Property DisplayName As String
    Public Property Visible As Boolean
    Public ReadOnly Property Controls As New CommandControls
End Class

''' <summary>
''' A document is a plain text file: an .iam lists its components' files, one occurrence a line,
''' relative to its own folder; an .ipt's first line is its SubType.
''' </summary>
Public Class Document
    Public ReadOnly Property FullFileName As String
    Public ReadOnly Property DocumentType As DocumentTypeEnum
    Public ReadOnly Property SubType As String
    Public ReadOnly Property ComponentDefinition As New ComponentDefinition

    Public Sub New(ByVal FullFileName As String)
        Me.FullFileName = System.IO.Path.GetFullPath(FullFileName)
        ComponentDefinition.Document = Me
        Dim lines As String() = System.IO.File.ReadAllLines(Me.FullFileName)
        If Me.FullFileName.EndsWith(".iam", StringComparison.OrdinalIgnoreCase) Then
            DocumentType = DocumentTypeEnum.kAssemblyDocumentObject
            For Each line As String In lines
                If line.Trim <> "" Then
                    Dim component As New Document(System.IO.Path.Combine(System.IO.Path.GetDirectoryName(Me.FullFileName), line.Trim))
                    ComponentDefinition.Occurrences.Add(New ComponentOccurrence With {.Definition = component.ComponentDefinition})
                End If
            Next
        Else
            DocumentType = DocumentTypeEnum.kPartDocumentObject
            SubType = If(lines.Length > 0, lines(0).Trim, "")
        End If
    End Sub
End Class

''' <summary>An assembly's occurrences, or a sheet metal part's flat pattern and DataIO.</summary>
Public Class ComponentDefinition
    Public Property Document As Document
    Public ReadOnly Property Occurrences As New List(Of ComponentOccurrence)
    Public Property HasFlatPattern As Boolean

    Public Sub Unfold()
        HasFlatPattern = True
    End Sub

    Public ReadOnly Property DataIO As DataIO
        Get
            Return New DataIO(Me)
        End Get
    End Property
End Class

Public Class ComponentOccurrence
    Public Property Definition As ComponentDefinition
End Class

Public Class DataIO
    Private ReadOnly m_definition As ComponentDefinition

    Public Sub New(ByVal Definition As ComponentDefinition)
        m_definition = Definition
    End Sub

    ''' <summary>Writes a plain text file holding the format and the part's name.</summary>
    Public Sub WriteDataToFile(ByVal Format As String, ByVal FullFileName As String)
        If Format.StartsWith("FLAT PATTERN") AndAlso Not m_definition.HasFlatPattern Then
            Throw New InvalidOperationException("The part has no flat pattern.")
        End If
        System.IO.File.WriteAllText(FullFileName, Format & vbCrLf & System.IO.Path.GetFileName(m_definition.Document.FullFileName) & vbCrLf)
    End Sub
End Class

Public Enum CommandTypesEnum
    kNonShapeEditCmdType
End Enum

Public Enum ButtonDisplayEnum
    kDisplayTextInLearningMode
End Enum

Public Enum InterfaceStyleEnum
    kRibbonInterface
    kClassicInterface
End Enum

Public Enum CommandBarTypeEnum
    kRegularCommandBar
End Enum

Public Enum DocumentTypeEnum
    kPartDocumentObject
    kAssemblyDocumentObject
End Enum
