''' <summary>
''' Copies one of a team's seasons into a new named season, and can also copy that season's players
''' and formations. On load it creates its helpers and fills the team and season combo boxes, and
''' changing the team refills the season list. A caller can set Team_ID and Season_ID before the
''' form loads to preselect both. The copy button sets DialogResult to OK only when CopySeason
''' returns an ID of zero or more, and errors are logged through clsErrorHandler and shown through
''' clsNotify.
''' </summary>
Public Class frmCopySeason
    Private myutil As clsScoreKeepUtilLib
    Private season As clsSeasons
    ''' <summary>
    ''' -1 means no preselection; FillComboBoxes applies the stored IDs only when both are above
    ''' zero.
    ''' </summary>
    Private iSeasonID As Integer = -1
    Private iTeamID As Integer = -1
    Private notify As clsNotify

    Private Sub frmCopySeason_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            myutil = New clsScoreKeepUtilLib
            season = New clsSeasons
            notify = New clsNotify
            FillComboBoxes()
        Catch ex As Exception
            Dim myError As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", myError.InsertError("frmCopySeason.frmCopySeason_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub FillComboBoxes()
        Try
            myutil.FillTeamsComboBox(cbTeams)
            ' The seasons are filled for whichever team is selected once the team list is loaded,
            ' so the two lists match before any preselection.
            myutil.FillSeasonsComboBox(cbCopySeasons, cbTeams.SelectedValue)

            If (iTeamID > 0) And (iSeasonID > 0) Then
                ' The team is set before the season because changing the team raises
                ' SelectedIndexChanged, which refills the season list; selecting the season first
                ' would be lost in that refill.
                cbTeams.SelectedValue = iTeamID
                cbCopySeasons.SelectedValue = iSeasonID
            End If
        Catch ex As Exception
            Throw New Exception("frmCopySeason.FillComboBoxes->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub cbTeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTeams.SelectedIndexChanged
        Try
            myutil.FillSeasonsComboBox(cbCopySeasons, cbTeams.SelectedValue)
        Catch ex As Exception
            Dim myError As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", myError.InsertError("frmCopySeason.cbTeams_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdCopySeason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopySeason.Click
        Try
            Dim season_id As Integer = -1
            Dim playercount As Integer = 0
            Dim schemecount As Integer = 0

            ' A blank or whitespace-only name stops here, before anything is copied.
            If (txtNewSeason.Text.Trim <> "") Then
                season.Team_ID = cbTeams.SelectedValue
                season.Season_ID = cbCopySeasons.SelectedValue
                season.Season_Name = txtNewSeason.Text.Trim
                ' The return value is used as the new season's ID, and -1 or less counts as
                ' failure.
                season_id = season.CopySeason()

                If season_id > -1 Then
                    If chkPlayers.Checked = True Then
                        Dim players As New clsPlayers
                        ' Both copies read from the source season still selected in cbCopySeasons;
                        ' an unchecked box leaves its count at 0, so the message reports 0.
                        playercount = players.CopyPlayersToNewSeason(cbCopySeasons.SelectedValue, season_id)
                    End If

                    If chkFormations.Checked Then
                        Dim schemes As New clsSchemes
                        schemecount = schemes.CopySchemesToSeason(cbCopySeasons.SelectedValue, season_id)
                    End If

                    notify.SuccessNotification("Successfully copied season!" & vbNewLine & "Copied " & playercount & " players." & vbNewLine & "Copied " & schemecount & " formations.", "Success")
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                Else
                    notify.ErrorNotification("Could not copy season!", "", "Program Error")
                End If
            Else
                notify.WarningNotification("Please enter a new season name!", "Missing Data Values")
                Exit Sub
            End If

        Catch ex As Exception
            Dim myError As New clsErrorHandler
            notify.ErrorNotification("Could not copy season.", myError.InsertError("frmCopySeason.cmdCopySeason_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' FillComboBoxes reads this during Load, so it must be set before the form is shown.
    ''' </summary>
    Public WriteOnly Property Season_ID() As Integer
        Set(ByVal value As Integer)
            iSeasonID = value
        End Set
    End Property

    Public WriteOnly Property Team_ID() As Integer
        Set(ByVal value As Integer)
            iTeamID = value
        End Set
    End Property
End Class
