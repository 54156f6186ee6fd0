''' <summary>
''' Lets the user edit or delete one game record chosen by its ID. The caller sets Game_ID before
''' the form loads. On load, the form fetches that game into the number, date and opponent controls,
''' or locks every input and button if no ID was given. Update copies the controls back into the
''' shared clsGames object and saves it. Delete asks first and then removes the record. Both set
''' GameUpdated so the caller knows to refresh, and any failure is logged through clsErrorHandler
''' and reported with the returned error ID.
''' </summary>
Public Class frmEditGame
    Private game As clsGames
    Private iGameID As Integer = -1
    Private bGameUpdated As Boolean = False
    Private notify As clsNotify

    Private Sub frmEditGame_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            game = New clsGames
            notify = New clsNotify

            ' With the default ID of -1 there is nothing to load, so all inputs and both buttons
            ' are disabled and the lookup is skipped.
            If iGameID < 0 Then
                numGameNum.Enabled = False
                dtpickGameDate.Enabled = False
                txtPlayAgainst.Enabled = False

                cmdUpdate.Enabled = False
                cmdDelete.Enabled = False

                Exit Sub
            End If

            ' The ID is put on the game object before the lookup so that GetGameForGameID and the
            ' later update or delete act on this record.
            game.Game_ID = iGameID
            game.GetGameForGameID()

            numGameNum.Value = game.Game_Number
            dtpickGameDate.Value = game.Game_Date
            txtPlayAgainst.Text = game.Played_Against

        Catch ex As Exception
            Dim errHandler As New clsErrorHandler

            ' InsertError logs the location-prefixed message, and its result is passed to the
            ' notification as the error reference.
            notify.ErrorNotification("Could not load form.", errHandler.InsertError("frmEditGame.frmEditGame_Load->" + ex.Message), "Program Error")

        End Try
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Try
            game.Game_Number = numGameNum.Value
            game.Game_Date = dtpickGameDate.Value
            game.Played_Against = txtPlayAgainst.Text.Trim

            game.UpdateGame()
            ' Read by the caller through GameUpdated to decide whether its game list needs
            ' reloading.
            bGameUpdated = True
            notify.SuccessNotification("Game Updated!", "Success")

            ' When the form is shown with ShowDialog, setting DialogResult closes it and returns
            ' OK to the caller.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler

            notify.ErrorNotification("Could not update game.", errHandler.InsertError("frmEditGame.cmdUpdate_Click->" + ex.Message), "Program Error")

        End Try
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Try
            If notify.QuestionNotification("Delete this game?", "Delete?") Then
                game.DeleteGame()
                bGameUpdated = True
                notify.SuccessNotification("Game Deleted!", "Success")
                ' Both buttons are disabled so the deleted record cannot be updated or deleted
                ' again.
                cmdDelete.Enabled = False
                cmdUpdate.Enabled = False

                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If

        Catch ex As Exception
            Dim errHandler As New clsErrorHandler

            notify.ErrorNotification("Could not delete game.", errHandler.InsertError("frmEditGame.cmdDelete_Click->" + ex.Message), "Program Error")

        End Try
    End Sub

    Public WriteOnly Property Game_ID() As Integer
        Set(ByVal value As Integer)
            iGameID = value
        End Set
    End Property
    Public ReadOnly Property GameUpdated() As Boolean
        Get
            Return bGameUpdated
        End Get
    End Property

End Class
