Imports Inventor
Imports System.Runtime.InteropServices

Namespace FlatPatternExtractor
	''' <summary>
	''' The GUID and ProgId identify this COM server to Inventor. Changing them registers a
	''' different add-in.
	''' </summary>
	<GuidAttribute("3b32d72c-3c8f-4b83-b956-8e2a34fc6b19"), ComVisibleAttribute(True), ProgIdAttribute("FlatPatternExtractor.StandardAddInServer")> _
	Public Class StandardAddInServer
		Implements Inventor.ApplicationAddInServer

		Private m_inventorApplication As Inventor.Application

		''' <summary>
		''' WithEvents is needed for the Handles clauses below to receive OnExecute.
		''' </summary>
		WithEvents ButtonDefOption As Inventor.ButtonDefinition
		WithEvents ButtonDef_ExtractDxf As Inventor.ButtonDefinition

		Private Const AddInGUID_Temp As String = "{5B9AA8AD-1D99-4957-8CB4-9870F23CBBFC}"

#Region "ApplicationAddInServer Members"

		Public Sub Activate(ByVal addInSiteObject As Inventor.ApplicationAddInSite, ByVal firstTime As Boolean) Implements Inventor.ApplicationAddInServer.Activate

			' Initialize AddIn members.
			m_inventorApplication = addInSiteObject.Application
			' Settings are migrated before any command can read them.
			UpgradeMySettings()

			Dim oControlDefs As Inventor.ControlDefinitions
			oControlDefs = m_inventorApplication.CommandManager.ControlDefinitions

			'Creating Button with location on the ribbon bar.
			On Error Resume Next
			' On Error Resume Next is in force from here to the end of Activate, so any failure in
			' the button or ribbon calls below is skipped without a message.
			ButtonDefOption = oControlDefs.AddButtonDefinition("Flat Pattern Extractor Options", "RALNOTRA_FlatPatternExtractor", CommandTypesEnum.kNonShapeEditCmdType, , "Modify Flat Pattern Extractor Options", "Launch Option Dialog Box for Flat pattern extractor tool.", PictureDispConverter.ToIPictureDisp(My.Resources.Options), PictureDispConverter.ToIPictureDisp(My.Resources.Options), ButtonDisplayEnum.kDisplayTextInLearningMode)
			ButtonDef_ExtractDxf = oControlDefs.AddButtonDefinition("Extract Dxf/Dwg", "RALNOTRA_FlatPatternExtractor_extract", CommandTypesEnum.kNonShapeEditCmdType, , "Start Flat Pattern Extraction", "Start the Flat pattern extraction process", PictureDispConverter.ToIPictureDisp(My.Resources.Extract), PictureDispConverter.ToIPictureDisp(My.Resources.Extract), ButtonDisplayEnum.kDisplayTextInLearningMode)

			Dim oUI As Inventor.UserInterfaceManager
			oUI = m_inventorApplication.UserInterfaceManager

			'These button added to Ribbon bar
			If firstTime Then
				' Panels and the toolbar are built only when firstTime is True. On later loads no
				' controls are added here.
				If oUI.InterfaceStyle = InterfaceStyleEnum.kRibbonInterface Then

					Dim oRibbon As Inventor.Ribbon
					Dim oTab As Inventor.RibbonTab
					Dim oPanel As Inventor.RibbonPanel

					'Get the ribbon 
					oRibbon = oUI.Ribbons.Item("Assembly")

					'Get the tab
					oTab = oRibbon.RibbonTabs.Item("id_AddInsTab")

					Dim oPanelList As Inventor.RibbonPanels
					oPanelList = oTab.RibbonPanels

					Dim InternalName As String = ""
					' The new panel is placed after the last panel on the tab. With no panels, the
					' target name stays empty.
					If oPanelList.Count > 0 Then
						Dim oPanel_last As Inventor.RibbonPanel
						oPanel_last = oPanelList.Item(oPanelList.Count)
						InternalName = oPanel_last.InternalName
					End If

					'Batch_Flat pattern extractor.
					oPanel = oTab.RibbonPanels.Add("Flat Pattern Extractor (Free)", "id_ralnotra_batch_Flat_pattern_extractor", AddInGUID_Temp, InternalName, False)

					'Batch_Flat pattern extractor.
					oPanel.CommandControls.AddButton(ButtonDefOption, True, True)
					oPanel.CommandControls.AddButton(ButtonDef_ExtractDxf, True, True)

				Else

					'If ribbon bar not activated the with create a new toolbar
					'Create new toolbar

					Dim oCommandBar As Inventor.CommandBar
					oCommandBar = m_inventorApplication.UserInterfaceManager.CommandBars.Add("Flat Pattern Extractor (Free)", "RALNOTRA_Batch_Flat_pattern_extractor", CommandBarTypeEnum.kRegularCommandBar, "{76BE5CB6-6778-4e5f-B3F7-5C58DD99EE94}")
					oCommandBar.Controls.AddButton(ButtonDefOption, 0)
					oCommandBar.Controls.AddButton(ButtonDef_ExtractDxf, 0)
					oCommandBar.Visible = True
				End If
			End If
		End Sub

		Public Sub Deactivate() Implements Inventor.ApplicationAddInServer.Deactivate

			System.Runtime.InteropServices.Marshal.ReleaseComObject(m_inventorApplication)
			m_inventorApplication = Nothing

			' This function is called by Inventor when the AddIn is unloaded.
			' The AddIn will be unloaded either manually by the user or
			' when the Inventor session is terminated

			' Release objects.

			GC.WaitForPendingFinalizers()
			GC.Collect()
		End Sub

		' This property is provided to allow the AddIn to expose an API 
		' of its own to other programs. Typically, this  would be done by
		' implementing the AddIn's API interface in a class and returning 
		' that class object through this property.
		Public ReadOnly Property Automation() As Object Implements Inventor.ApplicationAddInServer.Automation
			Get
				Return Nothing
			End Get
		End Property

		' Note:this method is now obsolete, you should use the 
		' ControlDefinition functionality for implementing commands.
		Public Sub ExecuteCommand(ByVal commandID As Integer) Implements Inventor.ApplicationAddInServer.ExecuteCommand
		End Sub

#End Region

		Private Sub ButtonDefOption_OnExecute(ByVal Context As Inventor.NameValueMap) Handles ButtonDefOption.OnExecute
			Dim oOptionDialog As OptionDialog
			oOptionDialog = New OptionDialog
			oOptionDialog.ShowDialog()
		End Sub

		Private Sub ButtonDef_ExtractDxf_OnExecute(ByVal Context As Inventor.NameValueMap) Handles ButtonDef_ExtractDxf.OnExecute
			' nb_dxf is read after export_this_iam returns, so it is reset before each run.
			nb_dxf = 0
			' This gives the log path. TrimEnd drops the folder's own final backslash, so "C:\Out\"
			' becomes "C:\Out\Batch_FlatPattern Extractor_error.txt", and a network folder keeps
			' its leading "\\". The log is cleaned even if the folder turns out not to exist.
			cleanlog(My.Settings.Destination_folder.TrimEnd("\"c) & "\Batch_FlatPattern Extractor_error.txt")
			If My.Computer.FileSystem.DirectoryExists(My.Settings.Destination_folder) = True Then

				export_this_iam(m_inventorApplication.ActiveDocument, "", "", "", m_inventorApplication)

				' 20 is the free edition limit. At or above it only the limit message is shown,
				' without the summary or error note.
				If nb_dxf >= 20 Then
					MsgBox("The maximum number of dxf/dwg files has been reached" & vbCrLf & "If you need to extract more than 20 files, you can visit the Autodesk Application Store and upgrade for the Full Edition.", MsgBoxStyle.OkCancel, Title:="Flat Pattern Extractor - Free Edition")
				ElseIf nb_dxf > 0 Then
					Dim msg As String
					msg = "The Flat Pattern Extractor extracted " & nb_dxf.ToString & " files" & vbCrLf &
						"to the following folder: " & My.Settings.Destination_folder
					If nb_err > 0 Then
						msg = msg & vbCrLf & vbCrLf &
							"Some error occured while exporting files, see error log file in the export folder."
					Else
						' The log is deleted only when 1 to 19 files were exported and no errors
						' were counted.
						My.Computer.FileSystem.DeleteFile(My.Settings.Destination_folder.TrimEnd("\"c) & "\Batch_FlatPattern Extractor_error.txt")
					End If
					MsgBox(msg, MsgBoxStyle.Information)
				End If
				If nb_dxf = 0 Then
					MsgBox("The Flat Pattern Extractor didn't find any sheet metal component in this assembly!", MsgBoxStyle.Information)
				End If

			Else
				MsgBox("The selected destination folder doesn't exist, " & vbCrLf & "Use the option to specify a valid destination folder", MsgBoxStyle.Exclamation)
			End If
		End Sub

		Sub UpgradeMySettings()
			If My.Settings.MustUpgrade Then
				If My.Settings.MustUpgrade = True Then
					Dim msgBox_result As MsgBoxResult
					msgBox_result = MsgBox("Program was upgraded, do you want to retrieve you previous settings?", MsgBoxStyle.YesNo)
					If msgBox_result = MsgBoxResult.Yes Then
						' MustUpgrade is cleared after Upgrade so the copied older value cannot
						' overwrite it. If the user answers No, the flag stays True and the prompt
						' shows again on the next load.
						My.Settings.Upgrade()
						My.Settings.MustUpgrade = False
						My.Settings.Save()

					End If
				Else
					My.Settings.MustUpgrade = False
					My.Settings.Save()
				End If
			End If
		End Sub

	End Class
End Namespace
