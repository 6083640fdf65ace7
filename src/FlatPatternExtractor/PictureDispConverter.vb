Namespace FlatPatternExtractor
	''' <summary>
	''' Turns the button images into the OLE pictures that Inventor takes for icons.
	''' </summary>
	Public Class PictureDispConverter
		Inherits System.Windows.Forms.AxHost

		Private Sub New()
			MyBase.New("")
		End Sub

		''' <summary>The OLE picture of the image, or Nothing where the platform has none.</summary>
		Public Shared Function ToIPictureDisp(ByVal image As System.Drawing.Image) As Object
			Try
				Return GetIPictureDispFromPicture(image)
			Catch ex As NotImplementedException
				Return Nothing
			End Try
		End Function

	End Class
End Namespace
