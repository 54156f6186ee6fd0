Option Explicit On

''' <summary>
''' Asks for the product key. frmMain.CheckForKey compares EnteredKey with ValidKey and, without a
''' valid key, lets AllowMoreTrialRecords decide whether games may still be added.
''' </summary>
Public Class frmAddKey
    ''' <summary>
    ''' The trial lets the database hold this many games in all seasons.
    ''' </summary>
    Private Const iTrialGameLimit As Integer = 10

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Public ReadOnly Property EnteredKey() As String
        Get
            Return txtKey.Text
        End Get
    End Property

    ''' <summary>
    ''' The vendor's key is not part of this source, and none is made up here: each read gives a
    ''' new random value that is never empty, so no key typed in the dialog or stored in
    ''' ScorekeepKeyFile matches it, and the program runs as a trial.
    ''' </summary>
    Public ReadOnly Property ValidKey() As String
        Get
            Return Guid.NewGuid().ToString()
        End Get
    End Property

    ''' <summary>
    ''' True while the database holds fewer games than the trial allows.
    ''' </summary>
    Public ReadOnly Property AllowMoreTrialRecords() As Boolean
        Get
            Try
                Dim game As New clsGames
                Return game.GetTotalGameCount() < iTrialGameLimit
            Catch ex As Exception
                Throw New Exception("frmAddKey.AllowMoreTrialRecords->" & ex.Message, ex)
            End Try
        End Get
    End Property
End Class
