''' <summary>
''' Dialog that collects the settings for a new game: the file path, the game date and the home and
''' visiting team names. Each read-only property reads its control's current value on every access,
''' so callers should read them after the dialog closes. The path button fills the path textbox
''' through a save dialog.
''' </summary>
Public Class frmNewGame

	Dim notify As New clsNotify

	Private Sub frmNewGame_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

	End Sub

	''' <summary>
	''' Nothing here checks that a path was chosen, so this can return an empty string.
	''' </summary>
	Public ReadOnly Property GameFilePath() As String
		Get
			Return txtGameFilePath.Text
		End Get
	End Property

	Public ReadOnly Property GameDate() As Date
		Get
			Return dtpickGameDate.Value
		End Get
	End Property

	Public ReadOnly Property HomeTeam() As String
		Get
			Return txtHome.Text
		End Get
	End Property

	Public ReadOnly Property VisitingTeam() As String
		Get
			Return txtVisitor.Text
		End Get
	End Property

	'Sets the file path
	Private Sub cmdSelGameFilePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelGameFilePath.Click
		Try
			'Sets up the SaveFileDialog
			SaveFileDialog1.FileName = "Game.xml"
			SaveFileDialog1.Filter = "XML Files|*.xml"

			' If they save in the dialog, write the file name to the textbox
			If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
				txtGameFilePath.Text = SaveFileDialog1.FileName
			End If

		Catch ex As Exception
			Dim error_handler As New clsErrorHandler
			' The exception message, prefixed with this handler's name, goes to InsertError, and
			' its result is passed to the notification.
			notify.ErrorNotification("Could not load form.", error_handler.InsertError("frmNewGame.cmdSelGameFilePath_Click->" & ex.Message), "Program Error")
		End Try
	End Sub

End Class
