''' <summary>
''' Shows per-player and team totals for both sides in four read-only grids: home players, home
''' team, visitor players, visitor team.
''' </summary>
Public Class frmPlayerStats
    ' Form that will display player stats for game being scored
    ' Ver 1.0 - June 16, 2009

    Private sk As clsScorekeeper
    ' player stat variable
    Private iPts As Integer, iShots As Integer, iFouls As Integer, iRebs As Integer, iAssists As Integer
    ''' <summary>
    ''' These fields carry one player's figures from GetStats into AddDataToRptTable, which reads
    ''' them rather than taking parameters. Every field must be set before each AddDataToRptTable
    ''' call, and they always hold only the last player read.
    ''' </summary>
    Private iSteals As Integer, iTurnovers As Integer, iBlocks As Integer
    Private iFT_Attempts As Integer, iFT_Makes As Integer
    Private fFT_Percent As Double
    Private iShotMakes As Integer, fShotPercent As Double
    Private i2ptAttempts As Integer, i2ptMakes As Integer, f2ptPercent As Double
    Private i3ptAttempts As Integer, i3ptMakes As Integer, f3ptPercent As Double
    ' team stat variables
    Private iTeamPts As Integer, iTeamShots As Integer, iTeamRebs As Integer, iTeamAssists As Integer
    ''' <summary>
    ''' Same hand-off for team figures, from GetTeamStats to AddDataToTeamRptTable. Home and visitor
    ''' reuse them in turn.
    ''' </summary>
    Private iTeamBlocks As Integer, iTeamFouls As Integer, iTeamSteals As Integer, iTeamTurnovers As Integer
    Private iTeamFT_Attempts As Integer, iTeamFT_Makes As Integer, fTeamFT_Percent As Double
    Private iTeam2pt_Attempts As Integer, iTeam2pt_Makes As Integer, fTeam2pt_Percent As Double
    Private iTeam3pt_Attempts As Integer, iTeam3pt_Makes As Integer, fTeam3pt_Percent As Double
    Private iTeamShotMakes As Integer, fTeamShotPercent As Double
    ' column names
    Private sPlayerName As String = "#", sPointsName As String = "Pt", sFoulsName As String = "Fl"
    Private sReboundsName As String = "Rb", sAssistsName As String = "As", sStealsName As String = "St"
    Private sBlocksName As String = "Bl", sTurnoversName As String = "TO"
    ''' <summary>
    ''' Each name is used both as the DataTable column name and as the grid header. Rows are filled
    ''' by name, so every name must stay unique.
    ''' </summary>
    Private sShotAttemptsName As String = "Sha", sShotMakesName As String = "Shm", sShotPercentName As String = "Sh%"
    Private sFT_PercentName As String = "FT%", sFT_AttemptsName As String = "FTa", sFT_MakesName As String = "FTm"
    Private s2ptAttemptsName As String = "2a", s2ptMakesName As String = "2m"
    Private s3ptAttemptsName As String = "3a", s3ptMakesName As String = "3m"
    Private s2ptPercentName As String = "2%", s3ptPercentName As String = "3%"

    ' classes
    Private cust As New clsCustomize
    Private notify As clsNotify

    ' events
    Public Event RefreshRequested()

    Private Sub frmPlayerStats_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Form load event
        ' Ver 1.0 - June 16, 2009
        Try
            Dim dtmGameStart As Date
            ' Both catch handlers report through notify. The refresh handler depends on Load
            ' having run first.
            notify = New clsNotify
            ' grab custom appearance from registry
            cust.GetColors()
            ' update form colors
            Me.BackColor = cust.FormBackColor
            ' populate label from scorekeeper class
            If sk IsNot Nothing Then
                ' This runs only if ScoreKeeperClass was set before the form loaded. Otherwise the
                ' labels keep "Home" and "Visitor" and their default colours, and the grids keep
                ' their default backgrounds.
                sk.GetGameInfo(lblHome.Text, lblVis.Text, dtmGameStart)
                ' set label colors
                lblHome.ForeColor = cust.HomeColor
                lblVis.ForeColor = cust.VisitorColor
                ' update data grid colors
                dgvHomeStats.BackgroundColor = cust.FormBackColor
                dgvHomeTeamStats.BackgroundColor = cust.FormBackColor
                dgvVisStats.BackgroundColor = cust.FormBackColor
                dgvVisTeamStats.BackgroundColor = cust.FormBackColor
            End If
            ' get player and team stats
            LoadStats()
        Catch ex As Exception
            Dim errs As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", _
                            errs.InsertError("frmPlayerStats.frmPlayerStats_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

#Region "Stats"
    ''' <summary>
    ''' Public, so the owner can reload the figures, for example after RefreshRequested. Errors are
    ''' not handled here; they propagate with a name prefix, so the message builds a call path such
    ''' as "LoadStats-&gt;GetStats-&gt;...".
    ''' </summary>
    Public Sub LoadStats()
        ' Populate player and team stats
        ' Ver 1.0 - June 16, 2009
        Try
            ' load player stats
            GetStats(clsScorekeeper.HomeOrVis.home)
            GetStats(clsScorekeeper.HomeOrVis.visitor)
            ' load team stats
            GetTeamStats(clsScorekeeper.HomeOrVis.home)
            GetTeamStats(clsScorekeeper.HomeOrVis.visitor)
        Catch ex As Exception
            Throw New Exception("LoadStats->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' When sk is Nothing the player grid is left untouched. When the team has no players (Nothing
    ''' returned), the grid is bound to an empty table that still shows headers.
    ''' </summary>
    Private Sub GetStats(ByVal homevis As clsScorekeeper.HomeOrVis)
        ' Load a data grid with player stats from the scorekeeper class. The data grid will be
        ' populated with a loop that cycles through all of a team's players. If the home/vis
        ' parameter is not set to either home or visitor, no recordset will be returned.
        ' Ver 1.0 - June 16, 2009
        Dim dtblRpt As DataTable, iIndex As Integer
        Try
            ' create the report table which will be used as the data source for the data grid
            dtblRpt = BuildRptTable()
            If sk IsNot Nothing Then
                ' get all players from the scorekeeper object
                Dim iPlayers() As Integer
                iPlayers = sk.GetAllPlayers(homevis)
                If iPlayers IsNot Nothing Then
                    For iIndex = 0 To iPlayers.Length - 1
                        ' retrieve player stats
                        ' points and rebounds
                        iPts = sk.GetPlayerStat(clsScorekeeper.StatField.points, iPlayers(iIndex), homevis)
                        ' Overall shots count only 2 and 3 point attempts; free throws are kept
                        ' apart in the FT columns. For example, 2pt 4 of 8 and 3pt 1 of 4 give Shm
                        ' 5, Sha 12 and a shot percent of 5/12, about 0.417.
                        iShots = sk.GetPlayerStat(clsScorekeeper.StatField.shots2, iPlayers(iIndex), homevis) + _
                                    sk.GetPlayerStat(clsScorekeeper.StatField.shots3, iPlayers(iIndex), homevis)
                        ' Rebounds are defensive plus offensive.
                        iRebs = sk.GetPlayerStat(clsScorekeeper.StatField.drebounds, iPlayers(iIndex), homevis) + _
                                    sk.GetPlayerStat(clsScorekeeper.StatField.orebounds, iPlayers(iIndex), homevis)
                        ' assists, blocks, fouls, steals, turnovers
                        iAssists = sk.GetPlayerStat(clsScorekeeper.StatField.assists, iPlayers(iIndex), homevis)
                        iBlocks = sk.GetPlayerStat(clsScorekeeper.StatField.blocks, iPlayers(iIndex), homevis)
                        iFouls = sk.GetPlayerStat(clsScorekeeper.StatField.fouls, iPlayers(iIndex), homevis)
                        iSteals = sk.GetPlayerStat(clsScorekeeper.StatField.steals, iPlayers(iIndex), homevis)
                        iTurnovers = sk.GetPlayerStat(clsScorekeeper.StatField.turnovers, iPlayers(iIndex), homevis)
                        ' free throw data
                        iFT_Attempts = sk.GetPlayerStat(clsScorekeeper.StatField.shots1, iPlayers(iIndex), homevis)
                        ' IIf always evaluates both arguments, so the division below still runs
                        ' when there are no attempts. Because / works in Double even on Integers,
                        ' 0 / 0 gives NaN rather than an error, and IIf then returns 0. Without
                        ' the guard the NaN would reach the percent column.
                        iFT_Makes = sk.GetMadeShots(1, iPlayers(iIndex), homevis)
                        ' place in if statement to account for divide by zero condition
                        fFT_Percent = IIf(iFT_Attempts > 0, iFT_Makes / iFT_Attempts, 0)
                        ' 2pt shot data
                        i2ptAttempts = sk.GetPlayerStat(clsScorekeeper.StatField.shots2, iPlayers(iIndex), homevis)
                        i2ptMakes = sk.GetMadeShots(2, iPlayers(iIndex), homevis)
                        ' place in if statement to account for divide by zero condition
                        f2ptPercent = IIf(i2ptAttempts > 0, i2ptMakes / i2ptAttempts, 0)
                        ' 3pt shot data
                        i3ptAttempts = sk.GetPlayerStat(clsScorekeeper.StatField.shots3, iPlayers(iIndex), homevis)
                        i3ptMakes = sk.GetMadeShots(3, iPlayers(iIndex), homevis)
                        ' place in if statement to account for divide by zero condition
                        f3ptPercent = IIf(i3ptAttempts > 0, i3ptMakes / i3ptAttempts, 0)
                        ' set values for shot made and attempts, which will encompass 2 and 3 pt values
                        iShotMakes = i2ptMakes + i3ptMakes
                        ' place in if statement to account for divide by zero condition
                        fShotPercent = IIf(iShots > 0, iShotMakes / iShots, 0)
                        AddDataToRptTable(dtblRpt, iPlayers(iIndex))
                    Next
                End If
                ' set data source for data grid
                If homevis = clsScorekeeper.HomeOrVis.home Then
                    ' A new table is bound on every load, so the grid regenerates its columns.
                    ' SetColumnWidths has to run after binding, not before.
                    dgvHomeStats.DataSource = dtblRpt
                    ' set column comfigurations for data grid
                    SetColumnWidths(dgvHomeStats)
                Else
                    dgvVisStats.DataSource = dtblRpt
                    ' set column comfigurations for data grid
                    SetColumnWidths(dgvVisStats)
                End If
            End If
        Catch ex As Exception
            Throw New Exception("GetStats->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike GetStats, this always binds a table. It is empty when sk is Nothing, so the team
    ''' grids always show headers.
    ''' </summary>
    Private Sub GetTeamStats(ByVal homevis As clsScorekeeper.HomeOrVis)
        ' Load a data grid with team stats from the scorekeeper class
        ' Ver 1.0 - June 16, 2009
        Dim dtblRpt As DataTable
        Try
            ' create the report table which will be used as the data source for the data grid
            dtblRpt = BuildRptTable()
            If sk IsNot Nothing Then
                ' retrieve player stats
                ' points and rebounds
                iTeamPts = sk.GetTeamStat(clsScorekeeper.StatField.points, homevis)
                ' Team totals are read from the scorekeeper as they are, not summed from the
                ' player rows, so the two grids can only agree if the scorekeeper keeps them
                ' consistent.
                iTeamShots = sk.GetTeamStat(clsScorekeeper.StatField.shots2, homevis) + _
                            sk.GetTeamStat(clsScorekeeper.StatField.shots3, homevis)
                iTeamRebs = sk.GetTeamStat(clsScorekeeper.StatField.drebounds, homevis) + _
                            sk.GetTeamStat(clsScorekeeper.StatField.orebounds, homevis)
                ' assists, blocks, fouls, steals, turnovers
                iTeamAssists = sk.GetTeamStat(clsScorekeeper.StatField.assists, homevis)
                iTeamBlocks = sk.GetTeamStat(clsScorekeeper.StatField.blocks, homevis)
                iTeamFouls = sk.GetTeamStat(clsScorekeeper.StatField.fouls, homevis)
                iTeamSteals = sk.GetTeamStat(clsScorekeeper.StatField.steals, homevis)
                iTeamTurnovers = sk.GetTeamStat(clsScorekeeper.StatField.turnovers, homevis)
                ' free throw data
                iTeamFT_Attempts = sk.GetTeamStat(clsScorekeeper.StatField.shots1, homevis)
                iTeamFT_Makes = sk.GetTeamMadeShots(1, homevis)
                ' place in if statement to account for divide by zero condition
                fTeamFT_Percent = IIf(iTeamFT_Attempts > 0, iTeamFT_Makes / iTeamFT_Attempts, 0)
                ' 2pt shot data
                iTeam2pt_Attempts = sk.GetTeamStat(clsScorekeeper.StatField.shots2, homevis)
                iTeam2pt_Makes = sk.GetTeamMadeShots(2, homevis)
                ' place in if statement to account for divide by zero condition
                fTeam2pt_Percent = IIf(iTeam2pt_Attempts > 0, iTeam2pt_Makes / iTeam2pt_Attempts, 0)
                ' 3pt shot data
                iTeam3pt_Attempts = sk.GetTeamStat(clsScorekeeper.StatField.shots3, homevis)
                iTeam3pt_Makes = sk.GetTeamMadeShots(3, homevis)
                ' place in if statement to account for divide by zero condition
                fTeam3pt_Percent = IIf(iTeam3pt_Attempts > 0, iTeam3pt_Makes / iTeam3pt_Attempts, 0)
                ' set values for shot made and attempts, which will encompass 2 and 3 pt values
                iTeamShotMakes = iTeam2pt_Makes + iTeam3pt_Makes
                ' place in if statement to account for divide by zero condition
                fTeamShotPercent = IIf(iTeamShots > 0, iTeamShotMakes / iTeamShots, 0)
                AddDataToTeamRptTable(dtblRpt, homevis)
            End If
            ' set data source for data grid
            If homevis = clsScorekeeper.HomeOrVis.home Then
                dgvHomeTeamStats.DataSource = dtblRpt
                ' set column comfigurations for data grid
                SetColumnWidths(dgvHomeTeamStats)
            Else
                dgvVisTeamStats.DataSource = dtblRpt
                ' set column comfigurations for data grid
                SetColumnWidths(dgvVisTeamStats)
            End If
        Catch ex As Exception
            Throw New Exception("GetTeamStats->" & ex.Message, ex)
        End Try
    End Sub
#End Region
#Region "Report Table"
    Private Sub SetColumnWidths(ByRef dgv As DataGridView)
        ' Set column widths of data grid
        ' Ver 1.0 - June 16, 2009
        Dim iIndex As Integer, iColWidth As Integer, dstlHeader As DataGridViewCellStyle
        Try
            ' Set width to distribute columns across page
            iColWidth = 35
            ' There are 20 columns, and 20 x 35 = 700 pixels fits inside the 798 pixel grid width.
            ' Adding columns or widening them will bring up a horizontal scrollbar.
            For iIndex = 0 To dgv.Columns.Count - 1
                dgv.Columns(iIndex).Width = iColWidth
            Next
            ' Adjust header
            dstlHeader = New DataGridViewCellStyle
            dstlHeader.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
            ' Column 0 holds the player number or the team label and is shown in bold. This needs
            ' at least one column, which BuildRptTable always provides once a table is bound.
            dgv.Columns(0).DefaultCellStyle = dstlHeader
        Catch ex As Exception
            Throw New Exception("SetColumnWidths->" & ex.Message, ex)
        End Try
    End Sub
    Private Function BuildRptTable() As DataTable
        ' Create a report table for the player and team stats report
        ' Ver 1.0 - June 16, 2009

        Dim dcolRpt As DataColumn, dtblRpt As DataTable
        Try
            ' The order columns are added here is the order the grid shows them. Player and team
            ' tables share this layout, so one SetColumnWidths fits both.
            dtblRpt = New DataTable("stats")
            ' player's number
            dcolRpt = New DataColumn(sPlayerName, GetType(String))
            dtblRpt.Columns.Add(dcolRpt)
            ' player's points
            dcolRpt = New DataColumn(sPointsName, GetType(Int32))
            dtblRpt.Columns.Add(dcolRpt)
            ' player's rebounds
            dcolRpt = New DataColumn(sReboundsName, GetType(Int32))
            dtblRpt.Columns.Add(dcolRpt)
            ' player's fouls
            dcolRpt = New DataColumn(sFoulsName, GetType(Int32))
            dtblRpt.Columns.Add(dcolRpt)
            ' player's assists
            dcolRpt = New DataColumn(sAssistsName, GetType(Int32))
            dtblRpt.Columns.Add(dcolRpt)
            ' player's steals
            dcolRpt = New DataColumn(sStealsName, GetType(Int32))
            dtblRpt.Columns.Add(dcolRpt)
            ' player's blocks
            dcolRpt = New DataColumn(sBlocksName, GetType(Int32))
            dtblRpt.Columns.Add(dcolRpt)
            ' player's turnovers
            dcolRpt = New DataColumn(sTurnoversName, GetType(Int32))
            dtblRpt.Columns.Add(dcolRpt)
            ' 2 point shoot stats
            ' player's 2pt makes
            dcolRpt = New DataColumn(s2ptMakesName, GetType(Int32))
            dtblRpt.Columns.Add(dcolRpt)
            ' player's 2pt shots attempted
            dcolRpt = New DataColumn(s2ptAttemptsName, GetType(Int32))
            dtblRpt.Columns.Add(dcolRpt)
            ' player's 2pt shot %
            dcolRpt = New DataColumn(s2ptPercentName, GetType(String))
            dtblRpt.Columns.Add(dcolRpt)
            ' 3 point shoot stats
            ' player's 3pt makes
            dcolRpt = New DataColumn(s3ptMakesName, GetType(Int32))
            dtblRpt.Columns.Add(dcolRpt)
            ' player's 3pt shots attempted
            dcolRpt = New DataColumn(s3ptAttemptsName, GetType(Int32))
            dtblRpt.Columns.Add(dcolRpt)
            ' player's 3pt shot %
            dcolRpt = New DataColumn(s3ptPercentName, GetType(String))
            dtblRpt.Columns.Add(dcolRpt)
            ' player's shots made
            dcolRpt = New DataColumn(sShotMakesName, GetType(Int32))
            dtblRpt.Columns.Add(dcolRpt)
            ' player's shots attempted
            dcolRpt = New DataColumn(sShotAttemptsName, GetType(Int32))
            dtblRpt.Columns.Add(dcolRpt)
            ' player's shot %
            dcolRpt = New DataColumn(sShotPercentName, GetType(String))
            dtblRpt.Columns.Add(dcolRpt)
            ' player's free throws made
            dcolRpt = New DataColumn(sFT_MakesName, GetType(Int32))
            dtblRpt.Columns.Add(dcolRpt)
            ' player's free throws attempted
            dcolRpt = New DataColumn(sFT_AttemptsName, GetType(Int32))
            dtblRpt.Columns.Add(dcolRpt)
            ' player's FT %
            dcolRpt = New DataColumn(sFT_PercentName, GetType(String))
            dtblRpt.Columns.Add(dcolRpt)
            ' return report table
            Return dtblRpt
        Catch ex As Exception
            Throw New Exception("BuildRptTable->" & ex.Message, ex)
        End Try
    End Function
    Private Sub AddDataToRptTable(ByRef dtblRpt As DataTable, ByVal iPlayerNum As Integer)
        ' Add a row for the player stats report
        ' Ver 1.0 - June 16, 2009
        Dim drowPlayer As DataRow
        Try
            drowPlayer = dtblRpt.NewRow
            ' The Integer number is converted to text because the column is String.
            drowPlayer(sPlayerName) = iPlayerNum
            drowPlayer(sPointsName) = iPts
            drowPlayer(sReboundsName) = iRebs
            drowPlayer(sFoulsName) = iFouls
            drowPlayer(sAssistsName) = iAssists
            drowPlayer(sStealsName) = iSteals
            drowPlayer(sBlocksName) = iBlocks
            drowPlayer(sTurnoversName) = iTurnovers
            drowPlayer(s2ptMakesName) = i2ptMakes
            drowPlayer(s2ptAttemptsName) = i2ptAttempts
            ' Percents are stored as text. FormatPercent with 0 decimals turns 0.417 into "42%". A
            ' zero (or NaN-free zero) ratio is written as the literal "0%".
            drowPlayer(s2ptPercentName) = IIf(f2ptPercent > 0, FormatPercent(f2ptPercent, 0), "0%")
            drowPlayer(s3ptMakesName) = i3ptMakes
            drowPlayer(s3ptAttemptsName) = i3ptAttempts
            drowPlayer(s3ptPercentName) = IIf(f3ptPercent > 0, FormatPercent(f3ptPercent, 0), "0%")
            ' As with players, team shot totals exclude free throws.
            drowPlayer(sShotAttemptsName) = iShots
            drowPlayer(sShotMakesName) = iShotMakes
            drowPlayer(sShotPercentName) = IIf(fShotPercent > 0, FormatPercent(fShotPercent, 0), "0%")
            drowPlayer(sFT_MakesName) = iFT_Makes
            drowPlayer(sFT_AttemptsName) = iFT_Attempts
            drowPlayer(sFT_PercentName) = IIf(fFT_Percent > 0, FormatPercent(fFT_Percent, 0), "0%")

            ' add row to report table
            dtblRpt.Rows.Add(drowPlayer)
        Catch ex As Exception
            Throw New Exception("AddDataToRptTable->" & ex.Message, ex)
        End Try
    End Sub
    Private Sub AddDataToTeamRptTable(ByRef dtblRpt As DataTable, ByVal homevis As clsScorekeeper.HomeOrVis)
        ' Add a row for the team stats report
        ' Ver 1.0 - June 16, 2009
        Dim drowPlayer As DataRow
        Try
            drowPlayer = dtblRpt.NewRow
            ' The first column holds "Home" or "Vis" here, which is why that column is String.
            ' Player numbers are stored as text in it too.
            drowPlayer(sPlayerName) = IIf(homevis = clsScorekeeper.HomeOrVis.home, "Home", "Vis")
            drowPlayer(sPointsName) = iTeamPts
            drowPlayer(sReboundsName) = iTeamRebs
            drowPlayer(sFoulsName) = iTeamFouls
            drowPlayer(sAssistsName) = iTeamAssists
            drowPlayer(sStealsName) = iTeamSteals
            drowPlayer(sBlocksName) = iTeamBlocks
            drowPlayer(sTurnoversName) = iTeamTurnovers
            ' add the team's 2pt shot data
            drowPlayer(s2ptMakesName) = iTeam2pt_Makes
            drowPlayer(s2ptAttemptsName) = iTeam2pt_Attempts
            drowPlayer(s2ptPercentName) = IIf(fTeam2pt_Percent > 0, FormatPercent(fTeam2pt_Percent, 0), "0%")
            ' add the team's 3pt shot data
            drowPlayer(s3ptMakesName) = iTeam3pt_Makes
            drowPlayer(s3ptAttemptsName) = iTeam3pt_Attempts
            drowPlayer(s3ptPercentName) = IIf(fTeam3pt_Percent > 0, FormatPercent(fTeam3pt_Percent, 0), "0%")
            ' add the team's overall shot data
            drowPlayer(sShotAttemptsName) = iTeamShots
            drowPlayer(sShotMakesName) = iTeamShotMakes
            drowPlayer(sShotPercentName) = IIf(fTeamShotPercent > 0, FormatPercent(fTeamShotPercent, 0), "0%")
            ' add the team's free throw shot data
            drowPlayer(sFT_MakesName) = iTeamFT_Makes
            drowPlayer(sFT_AttemptsName) = iTeamFT_Attempts
            drowPlayer(sFT_PercentName) = IIf(fTeamFT_Percent > 0, FormatPercent(fTeamFT_Percent, 0), "0%")
            ' add row to report table
            dtblRpt.Rows.Add(drowPlayer)
        Catch ex As Exception
            Throw New Exception("AddDataToRptTable->" & ex.Message, ex)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' The click itself reloads nothing here. The figures change only if a handler of
    ''' RefreshRequested updates them, for example by calling LoadStats.
    ''' </summary>
    Private Sub cmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        ' Raise an event that will alert the parent form to refresh this form
        ' Ver 1.01 - May 21, 2009
        Try
            ' Raise the RefreshRequested event
            RaiseEvent RefreshRequested()
        Catch ex As Exception
            Dim errs As New clsErrorHandler
            notify.ErrorNotification("Could not refresh.", _
                            errs.InsertError("frmPlayerStats.cmdRefresh_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

#Region "Properties"
    ''' <summary>
    ''' Set this before the form is shown, since Load reads it. A later change takes effect only on
    ''' the next LoadStats call.
    ''' </summary>
    Public Property ScoreKeeperClass() As clsScorekeeper
        Get
            Return sk
        End Get
        Set(ByVal value As clsScorekeeper)
            sk = value
        End Set
    End Property
#End Region

End Class
