''' <summary>
''' Stores and reads which player played which position in each period of a game, using the
''' Player_Positions table. Callers set the Player_ID, Position_ID, Game_ID and Period_Number
''' properties first, then call a method that reads those fields, checks them and builds a SQL
''' string from them. Every query, insert and delete goes through the shared clsDataAccess instance.
''' Each method wraps any failure in a new exception whose message is prefixed with its own name,
''' and keeps the original as the inner exception. The read methods return the first table of the
''' filled DataSet.
''' </summary>
Public Class clsPlayerPositions

#Region "Module Level Variables and Class Instances"
    ''' <summary>
    ''' Created once in the constructor and used by every data method, which passes it a finished
    ''' SQL string through ExecSQL.
    ''' </summary>
    Dim db As clsDataAccess
    Dim util As clsUtilityLib

    ''' <summary>
    ''' These fields hold the state that the public methods act on, so a property must be set before
    ''' the method that needs it is called.
    ''' </summary>
    Private iPlayerPositionID As Integer
    Private iPlayerID As Integer
    Private iPositionID As Integer
    Private iGameID As Integer
    Private iPeriodNum As Integer
#End Region

#Region "Constructors and Destructors"
    Sub New()
        Try
            db = New clsDataAccess
            util = New clsUtilityLib

            ' A value of -1 means "not set", and the methods throw before running any SQL when a
            ' field they need still holds it. A property that a caller sets to -1 counts as
            ' missing in the same way.
            iPlayerID = -1
            iPositionID = -1
            iGameID = -1
        Catch ex As Exception
            Throw New Exception("clsPlayers.New->" & ex.Message, ex)
        End Try
    End Sub
#End Region

#Region "Public Methods"
    Public Sub AddPlayerPosition()
        Dim iRetVal As Integer
        Dim strSQL As String

        Try
            ' Any one of these four values left at -1 stops the insert, so no partial row is
            ' written.
            If iPlayerID = -1 Or iPositionID = -1 Or iGameID = -1 Or iPeriodNum = -1 Then
                Throw New Exception("Programming Error! Required values not passed in to method.")
            End If

            ' The integers are joined straight into the statement. For example, player 7, position
            ' 3, game 12 and period 2 give VALUES (7, 3, 12, 2).
            strSQL = "INSERT INTO Player_Positions (Player_ID, Position_ID, Game_ID, Period_Number) " & _
                     "VALUES (" & iPlayerID & ", " & iPositionID & ", " & iGameID & ", " & iPeriodNum & ")"
            'Insert a new player position
            db.ExecSQL(strSQL, iRetVal)

        Catch ex As Exception
            Throw New Exception("clsPlayerPositions.AddPlayerPosition->" & ex.Message, ex)
        End Try
    End Sub
    Public Function GetPlayerPositionsForGameAndPeriod() As DataTable
        Dim iRetVal As Integer
        Dim dsDataSet As DataSet
        Dim strSQL As String

        Try
            dsDataSet = New DataSet

            If iGameID = -1 Or iPeriodNum = -1 Then
                Throw New Exception("Programming Error! Game ID or Period Number not passed in to method.")
            End If

            'get all postitions for game and period
            strSQL = "SELECT Player_Position_ID, Player_ID, Position_ID, Game_ID, Period_Number " & _
                     "FROM Player_Positions WHERE Game_ID = " & iGameID & " AND Period_Number = " & _
                     iPeriodNum & " ORDER BY Position_ID"
            ' The rows come back ordered by Position_ID. They hold the raw IDs only, with no
            ' player or position names.
            db.ExecSQL(strSQL, iRetVal, dsDataSet)
            Return dsDataSet.Tables(0)
        Catch ex As Exception
            Throw New Exception("clsPlayerPositions.GetPlayerPositionsForGameAndPeriod->" & ex.Message, ex)
        End Try
    End Function
    ''' <summary>
    ''' Joins Player_Positions with the Players, Positions and Games tables for the game held in
    ''' Game_ID. This returns one row for each stored period entry. A player recorded in periods 1
    ''' and 2 therefore appears twice, and Period_Number is not selected, so the two rows can be
    ''' identical.
    ''' </summary>
    Public Function GetPlayerPositionsForGame() As DataTable
        Dim iRetVal As Integer
        Dim dsDataSet As DataSet
        Dim strSQL As String

        Try
            dsDataSet = New DataSet

            If iGameID = -1 Then
                Throw New Exception("Programming Error! Game ID not passed in to method.")
            End If

            'get all postitions for game
            strSQL = "SELECT player.Player_ID, player.Player_Name, pos.Position_ID, pos.Position_Name " & _
                     "FROM Player_Positions AS playerpos, Positions AS pos, Players AS player, Games as games " & _
                     "WHERE games.Game_ID = " & iGameID & " AND playerpos.Game_ID = games.Game_ID " & _
                     "AND player.Player_ID = playerpos.Player_ID AND pos.Position_ID = playerpos.Position_ID " & _
                     "ORDER BY player.Player_Name"
            db.ExecSQL(strSQL, iRetVal, dsDataSet)
            Return dsDataSet.Tables(0)
        Catch ex As Exception
            Throw New Exception("clsPlayerPositions.GetPlayerPositionsForGame->" & ex.Message, ex)
        End Try
    End Function
    ''' <summary>
    ''' Uses the same join as GetPlayerPositionsForGame but filters on the games' Season_ID. It
    ''' takes the season as a parameter, reads none of the fields and does no -1 check.
    ''' </summary>
    Public Function GetPlayerPositionsForSeasonID(ByVal iSeasonID As Integer) As DataTable
        Dim iRetVal As Integer
        Dim dsDataSet As DataSet
        Dim strSQL As String

        Try
            dsDataSet = New DataSet

            'get all postitions for season
            strSQL = "SELECT player.Player_ID, player.Player_Name, pos.Position_ID, pos.Position_Name " & _
                     "FROM Player_Positions AS playerpos, Positions AS pos, Players AS player, Games as games " & _
                     "WHERE games.Season_ID = " & iSeasonID & " AND playerpos.Game_ID = games.Game_ID " & _
                     "AND player.Player_ID = playerpos.Player_ID AND pos.Position_ID = playerpos.Position_ID " & _
                     "ORDER BY player.Player_Name"
            db.ExecSQL(strSQL, iRetVal, dsDataSet)
            Return dsDataSet.Tables(0)
        Catch ex As Exception
            Throw New Exception("clsPlayerPositions.GetPlayerPositionsForSeasonID->" & ex.Message, ex)
        End Try
    End Function
    Public Sub DeletePlayerPositionsForGameAndPeriod()
        Dim iRetVal As Integer
        Dim dsDataSet As DataSet
        Dim strSQL As String

        Try
            dsDataSet = New DataSet

            If iGameID = -1 Or iPeriodNum = -1 Then
                Throw New Exception("Programming Error! Game ID or Period Number not passed in to method.")
            End If

            ' Removes every player's row for that game and period. Rows for other periods of the
            ' same game stay untouched.
            strSQL = "DELETE FROM Player_Positions WHERE Game_ID = " & iGameID & _
                     " AND Period_Number = " & iPeriodNum
            db.ExecSQL(strSQL, iRetVal)
        Catch ex As Exception
            Throw New Exception("clsPlayerPositions.DeletePlayerPositionsForGame->" & ex.Message, ex)
        End Try
    End Sub
#End Region

#Region "Accessors and Mutators"
    ''' <summary>
    ''' This value is stored and returned, but none of the methods above read it.
    ''' </summary>
    Public Property Player_Position_ID() As Integer
        Get
            Return Me.iPlayerPositionID
        End Get
        Set(ByVal Value As Integer)
            Me.iPlayerPositionID = Value
        End Set
    End Property
    Public Property Player_ID() As Integer
        Get
            Return Me.iPlayerID
        End Get
        Set(ByVal Value As Integer)
            Me.iPlayerID = Value
        End Set
    End Property
    Public Property Position_ID() As Integer
        Get
            Return Me.iPositionID
        End Get
        Set(ByVal Value As Integer)
            Me.iPositionID = Value
        End Set
    End Property
    Public Property Game_ID() As Integer
        Get
            Return Me.iGameID
        End Get
        Set(ByVal Value As Integer)
            Me.iGameID = Value
        End Set
    End Property
    Public Property Period_Number() As Integer
        Get
            Return Me.iPeriodNum
        End Get
        Set(ByVal Value As Integer)
            Me.iPeriodNum = Value
        End Set
    End Property
#End Region

End Class
