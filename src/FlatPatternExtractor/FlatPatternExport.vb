Namespace FlatPatternExtractor
	''' <summary>
	''' The job of the Extract button: the flat pattern of each sheet metal part of the active
	''' assembly is written to a file in the destination folder.
	''' </summary>
	Public Module FlatPatternExport

		' Inventor's SubType of a sheet metal part.
		Private Const SheetMetalSubType As String = "{9C464203-9BAE-11D3-8BAD-0060B0CE6BB4}"

		''' <summary>Files written by this run.</summary>
		Public nb_dxf As Integer
		''' <summary>Parts of this run that failed; each has a line in the error log.</summary>
		Public nb_err As Integer
		' The error log of this run, as cleanlog was given it.
		Private m_logfile As String

		''' <summary>Empties the error log and the error count for a new run.</summary>
		Public Sub cleanlog(ByVal logfile As String)
			nb_err = 0
			m_logfile = logfile
			' Where the folder doesn't exist there is no log to clear.
			On Error Resume Next
			My.Computer.FileSystem.WriteAllText(logfile, "", False)
		End Sub

		''' <summary>
		''' Writes the flat pattern of each sheet metal part of the assembly and its sub-assemblies,
		''' each part once, as long as the free edition's 20 files are not reached. exported carries
		''' the parts already written ("|name|" each); folder and extension, the destination, are
		''' taken from the settings on the first call.
		''' </summary>
		Public Sub export_this_iam(ByVal oDoc As Inventor.Document, ByRef exported As String, ByVal folder As String, ByVal extension As String, ByVal oApp As Inventor.Application)
			If folder = "" Then
				folder = My.Settings.Destination_folder
				extension = If(My.Settings.sout.StartsWith("FLAT PATTERN DWG"), ".dwg", ".dxf")
			End If
			For Each oOcc As Inventor.ComponentOccurrence In oDoc.ComponentDefinition.Occurrences
				Dim oPart As Inventor.Document = oOcc.Definition.Document
				If oPart.DocumentType = Inventor.DocumentTypeEnum.kAssemblyDocumentObject Then
					export_this_iam(oPart, exported, folder, extension, oApp)
				ElseIf oPart.SubType = SheetMetalSubType AndAlso Not exported.Contains("|" & oPart.FullFileName & "|") Then
					If nb_dxf >= 20 Then Exit Sub
					exported &= "|" & oPart.FullFileName & "|"
					Dim name As String = System.IO.Path.GetFileNameWithoutExtension(oPart.FullFileName)
					Try
						If Not oPart.ComponentDefinition.HasFlatPattern Then oPart.ComponentDefinition.Unfold()
						oPart.ComponentDefinition.DataIO.WriteDataToFile(My.Settings.sout, folder.TrimEnd("\"c) & "\" & name & extension)
						nb_dxf += 1
					Catch ex As Exception
						nb_err += 1
						My.Computer.FileSystem.WriteAllText(m_logfile, oPart.FullFileName & ": " & ex.Message & vbCrLf, True)
					End Try
				End If
			Next
		End Sub

	End Module
End Namespace
