''' <summary>
''' A form that records one new game for a season and, once it is saved, lets the user open the
''' lineup screen for it or start another game. The caller must set SeasonID and TeamID before the
''' form loads. Load throws, and shows an error, if either is still -1. Otherwise it shows the team
''' and season names and proposes the next game number. Create Game builds a fresh clsGames from the
''' inputs and, if AddGame leaves a Game_ID of 0 or more, switches the buttons and sets Game_Added.
''' Create Another resets the buttons and the opponent text and asks again for the next number.
''' </summary>
Public Class frmAddGame

    Private util As clsUtilityLib
    Private game As clsGames
    ''' <summary>
    ''' -1 means "not set"; Load checks both IDs against this value.
    ''' </summary>
    Private iSeasonID As Integer = -1
    Private iTeamID As Integer = -1
    Private notify As clsNotify
    Private team As clsTeams
    Private season As clsSeasons
    ''' <summary>
    ''' Stays True after the first saved game, even when Create Another is used, so Game_Added
    ''' reports whether any game was saved while the form was open.
    ''' </summary>
    Private bGameAdded As Boolean = False

    Private Sub frmAddGame_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            util = New clsUtilityLib
            game = New clsGames
            notify = New clsNotify
            team = New clsTeams
            season = New clsSeasons

            ' Or evaluates both sides; either ID left at -1 stops the load before any lookup runs,
            ' and notify already exists for the error message.
            If iTeamID = -1 Or iSeasonID = -1 Then
                Throw New Exception("Programming Error! Team or Season ID not passed in to form.")
            End If

            team.Team_ID = iTeamID
            team.GetTeamForID()
            lblTeam.Text = "Team: " & team.Team_Name

            season.Season_ID = iSeasonID
            season.GetSeasonForSeasonID()
            lblSeason.Text = "Season: " & season.Season_Name

            GetNextGameNumber()

            cmdSetLineup.Enabled = False
            cmdCreateAnother.Visible = False


        Catch ex As Exception
            Dim myErr As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", myErr.InsertError("frmAddGame.frmAddGame_Load->" & ex.Message), "Program Error")
        End Try

    End Sub

    Private Sub cmdSetLineup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetLineup.Click
        Try
            Dim setlineup As New frmSetLineups

            setlineup.Season_ID = iSeasonID
            ' Uses the most recently saved game; this button is only enabled after a successful
            ' save.
            setlineup.Game_ID = game.Game_ID

            setlineup.Show()

        Catch ex As Exception
            Dim myErr As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", myErr.InsertError("frmAddGame.cmdSetLineup_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdCreateGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreateGame.Click
        Try
            If txtPlayAgainst.Text.Trim <> "" Then
                ' A new object for each save, so a second game made after Create Another never
                ' carries over the previous Game_ID.
                game = New clsGames

                game.Season_ID = iSeasonID
                game.Game_Date = dtpickGameDate.Value
                game.Played_Against = txtPlayAgainst.Text.Trim
                game.Game_Number = numGameNum.Value()
                game.Our_Team_Is_Home = chkOurTeamHome.Checked
                game.AddGame()

                ' Game_ID is read as the result of the save; if it is below 0, the buttons stay as
                ' they are and no message is shown.
                If game.Game_ID > -1 Then
                    cmdSetLineup.Enabled = True
                    cmdCreateGame.Enabled = False
                    cmdCreateAnother.Visible = True
                    bGameAdded = True
                    notify.SuccessNotification("Game successfully added!", "Success")
                End If

            Else
                notify.WarningNotification("Please enter an opponent.", "Missing Data Values")
            End If
        Catch ex As Exception
            Dim myErr As New clsErrorHandler
            notify.ErrorNotification("Could not create game.", myErr.InsertError("frmAddGame.cmdCreateGame_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Reuses the form's game object, so after a save it sets Season_ID again; errors are rethrown
    ''' with this method's name prefixed, for the caller's handler to report.
    ''' </summary>
    Private Sub GetNextGameNumber()
        Try
            game.Season_ID = iSeasonID
            numGameNum.Value = game.GetNextGameNumberForSeasonID()
        Catch ex As Exception
            Throw New Exception("frmAddGame.GetNextGameNumber->" & ex.Message, ex)

        End Try

    End Sub

    Private Sub cmdCreateAnother_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreateAnother.Click

        Try

            cmdSetLineup.Enabled = False
            cmdCreateAnother.Visible = False
            cmdCreateGame.Enabled = True
            txtPlayAgainst.Text = ""

            ' Asks again because the game just saved may have taken the number that was proposed.
            GetNextGameNumber()

        Catch ex As Exception
            Dim myErr As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", myErr.InsertError("frmAddGame.cmdCreateAnother_Click->" & ex.Message), "Program Error")
        End Try

    End Sub

    Public WriteOnly Property SeasonID() As Integer
        Set(ByVal value As Integer)
            iSeasonID = value
        End Set
    End Property

    Public WriteOnly Property TeamID() As Integer
        Set(ByVal value As Integer)
            iTeamID = value
        End Set
    End Property

    ''' <summary>
    ''' True once any game has been saved through this form, for the caller to read.
    ''' </summary>
    Public ReadOnly Property Game_Added() As Boolean
        Get
            Return bGameAdded
        End Get
    End Property

End Class
