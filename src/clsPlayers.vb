''' <summary>
''' Keeps one player's details and the current player, season and team IDs in fields, and reads and
''' writes the Players and Season_Players tables from those fields. Callers set properties such as
''' Season_ID, Team_ID, Player_ID or Player_Name, then call a method that checks the inputs it
''' needs. A -1 ID means it has not been set, and those methods throw before building any SQL.
''' Lookup methods copy the first matching row back into the fields, and AddPlayer stores the new
''' ID, so a later call such as AddPlayerToSeason can use the loaded state. Methods catch any error
''' and rethrow it with "clsPlayers.&lt;method&gt;-&gt;" before the message, keeping the original as
''' the inner exception.
''' </summary>
Public Class clsPlayers

#Region "Class Level Variables"
   ''' <summary>
   ''' db runs every query and util builds the SQL literals and reads typed values out of result
   ''' rows; both are created in New, so each instance has its own pair.
   ''' </summary>
   Dim db As clsDataAccess
   Dim util As clsUtilityLib

   ''' <summary>
   ''' The three IDs start at -1 (see New), and -1 is the "not set" value the methods test for
   ''' before querying.
   ''' </summary>
   Dim iPlayerID As Integer
   Dim iSeasonID As Integer
   Dim iTeamID As Integer
   Dim sPlayerName As String
   Dim sPlayerFirstName As String
   Dim sPlayerLastName As String
   Dim sParent1 As String
   Dim sParent2 As String
   Dim sAddress As String
   Dim sHomePhone As String
   Dim sCellPhone As String
   Dim sEmail As String
   Dim sPlayerComments As String
   Dim bIsActive As Boolean
   Dim iPlayerNumber As Integer
#End Region

#Region "New/Class Methods"
   ''' <summary>
   ''' The IDs are set to the -1 sentinel so the guard checks fail until a caller supplies them, and
   ''' a new player is active by default, which AddPlayer writes as Is_Active.
   ''' </summary>
   Public Sub New()
      Try
         db = New clsDataAccess
         util = New clsUtilityLib

         iSeasonID = -1
         iTeamID = -1
         iPlayerID = -1
         bIsActive = True

      Catch ex As Exception
         ' Each method wraps errors the same way, so a failure deep in a call chain reads like
         ' "clsPlayers.CopyPlayersToNewSeason->clsPlayers.AddPlayerToSeason->..." with the first
         ' exception kept as InnerException.
         Throw New Exception("clsPlayers.New->" & ex.Message, ex)
      End Try
   End Sub

   ''' <summary>
   ''' Returns a fresh table of players sorted by Player_Name, with only active players by default
   ''' and, if asked, one blank row for pick lists in reports.
   ''' </summary>
   Public Function GetAllPlayers(Optional bFirstRowNull As Boolean = False,
                                 Optional bOnlyGetActive As Boolean = True) As DataTable
      Try
         Dim ds As New DataSet
         Dim iRecCount As Integer
         Dim sSQL As String
         Dim sClause As String
         Dim sUnionClause As String
         sUnionClause = ""
         sClause = ""

         'This is added for reports where having a blank first record is needed...
         If bFirstRowNull = True Then
            ' The blank row's 13 values line up one for one with the 13 columns of the main
            ' SELECT. UNION removes duplicates, so the one blank row made for each Players row
            ' collapses to one. If Players is empty, no blank row appears. Its empty Player_Name
            ' sorts ahead of real names, so it normally comes first.
            sUnionClause = "UNION " &
                           "SELECT -1, '', NULL, NULL, " &
                           "NULL, NULL, NULL, " &
                           "NULL, NULL, NULL, NULL, 0, NULL " &
                           "FROM Players "
         End If

         ' sClause sits before UNION, so the active filter limits only the real players; the blank
         ' row, with Is_Active 0, is kept either way.
         If bOnlyGetActive = True Then
            sClause = "WHERE Is_Active = " & util.BoolValue(True) & " "
         End If

         ' The closing ORDER BY applies to the whole union, not just the second SELECT.
         sSQL = "SELECT Player_ID, Player_Name, First_Name, Last_Name, " &
                "Home_Phone, Cell_Phone, Email, " &
                "Parent1, Parent2, Address, Player_Comments, Is_Active, " &
                "First_Name + ' ' + Last_Name AS Player_Full_Name " &
                "FROM Players " & sClause &
                sUnionClause &
                "ORDER BY Player_Name ASC"
         ' ExecSQL reports the row count through iRecCount and fills ds; only the first table is
         ' returned, and the count is not used here.
         db.ExecSQL(sSQL, iRecCount, ds)

         GetAllPlayers = ds.Tables(0)

      Catch ex As Exception
         Throw New Exception("clsPlayers.GetAllPlayers->" & ex.Message, ex)
      End Try
   End Function

   ''' <summary>
   ''' Needs Season_ID set. It joins each player to their Season_Players row, so the result also has
   ''' Player_Number and Season_Player_ID, which CopyPlayersToNewSeason reads.
   ''' </summary>
   Public Function GetPlayersForSeasonID(Optional bFirstRowNull As Boolean = False) As DataTable
      Try
         Dim ds As New DataSet
         Dim iRecCount As Integer
         Dim sSQL As String

         If iSeasonID = -1 Then
            Throw New Exception("Programming Error! No Season ID passed in to method.")
         End If

         ' The join is written in the WHERE clause, so a player with no Season_Players row for
         ' this season is left out.
         sSQL = "SELECT Players.Player_ID, Season_ID, " &
                "Player_Name, First_Name, Last_Name, " &
                "Home_Phone, Cell_Phone, Email, " &
                "Parent1, Parent2, Address, Player_Comments, Is_Active, " &
                "First_Name + ' ' + Last_Name AS Player_Full_Name, " &
                "Player_Number, " &
                "Season_Player_ID " &
                "FROM Players, Season_Players " &
                "WHERE Season_ID = " & iSeasonID & " " &
                "AND Players.Player_ID = Season_Players.Player_ID " &
                "ORDER BY Player_Name ASC"
         db.ExecSQL(sSQL, iRecCount, ds)

         GetPlayersForSeasonID = ds.Tables(0)

      Catch ex As Exception
         Throw New Exception("clsPlayers.GetPlayersForSeasonID->" & ex.Message, ex)
      End Try
   End Function

   ''' <summary>
   ''' Counts the Season_Players rows for Season_ID; needs Season_ID set.
   ''' </summary>
   Public Function GetPlayerCountForSeasonID() As Integer
      Try
         Dim sVal As String
         Dim sSQL As String
         sVal = ""

         If iSeasonID = -1 Then
            Throw New Exception("Programming Error! No Season ID passed in to method.")
         End If

         sSQL = "SELECT COUNT(Season_Players.Player_ID) " &
                "FROM Season_Players " &
                "WHERE Season_ID = " & iSeasonID
         db.ExecScalarSQL(sSQL, sVal)

         ' An empty scalar becomes 0; otherwise the string is converted to Integer, so "12" gives
         ' 12.
         GetPlayerCountForSeasonID = IIf(sVal = "", 0, sVal)

      Catch ex As Exception
         Throw New Exception("clsPlayers.GetPlayerCountForSeasonID->" & ex.Message, ex)
      End Try
   End Function

   ''' <summary>
   ''' Lists players who appear in any season belonging to Team_ID; needs Team_ID set.
   ''' </summary>
   Public Function GetPlayersForTeamID() As DataTable
      Try
         Dim ds As New DataSet
         Dim iRecCount As Integer
         Dim sSQL As String

         If iTeamID = -1 Then
            Throw New Exception("Programming Error! No Team ID passed in to method.")
         End If

         ' No season column is selected, so identical rows for a player listed in several of the
         ' team's seasons collapse into one through DISTINCT.
         sSQL = "SELECT DISTINCT(Players.Player_ID), Player_Name, " &
                "First_Name, " &
                "Last_Name, Home_Phone, Cell_Phone, Email, Parent1, Parent2, " &
                "Address, Player_Comments, " &
                "Is_Active, " &
                "First_Name + ' ' + Last_Name AS Player_Full_Name " &
                "FROM Players, Season_Players, Seasons " &
                "WHERE Seasons.Team_ID = " & iTeamID & " " &
                "AND Season_Players.Season_ID = Seasons.Season_ID " &
                "AND Players.Player_ID = Season_Players.Player_ID " &
                "ORDER BY Players.Player_Name ASC"
         db.ExecSQL(sSQL, iRecCount, ds)

         GetPlayersForTeamID = ds.Tables(0)

      Catch ex As Exception
         Throw New Exception("clsPlayers.GetPlayersForTeamID->" & ex.Message, ex)
      End Try
   End Function

   ''' <summary>
   ''' Looks up a player by exact Player_Name within Season_ID and loads that row into the fields.
   ''' If nothing matches, every field keeps its previous value, so callers should check Player_ID
   ''' afterwards to tell whether a player was found.
   ''' </summary>
   Public Sub GetPlayerForSeasonAndName()
      Try
         Dim ds As New DataSet
         Dim iRecCount As Integer
         Dim sSQL As String

         If iSeasonID = -1 Then
            Throw New Exception("Programming Error! No Season ID passed in to method.")
         End If

         sSQL = "SELECT Players.Player_ID, Season_ID, " &
                "Player_Name, Player_Number, " &
                "First_Name, Last_Name, Home_Phone, Cell_Phone, Email, Parent1, " &
                "Parent2, Address, Player_Comments, Is_Active, Player_Number " &
                "FROM Players, Season_Players " &
                "WHERE Season_ID = " & iSeasonID & " " &
                "AND Player_Name = '" & util.AddApostrophe(sPlayerName) & "' " &
                "AND Players.Player_ID = Season_Players.Player_ID"
         db.ExecSQL(sSQL, iRecCount, ds)

         ' Only the first row is used if the same name is linked more than once in the season.
         If iRecCount > 0 Then
            iPlayerID = util.DsIntField(ds.Tables(0), 0, "Player_ID")
            iSeasonID = util.DsIntField(ds.Tables(0), 0, "Season_ID")
            sPlayerName = util.DsStrField(ds.Tables(0), 0, "Player_Name")
            sPlayerFirstName = util.DsStrField(ds.Tables(0), 0, "First_Name")
            sPlayerLastName = util.DsStrField(ds.Tables(0), 0, "Last_Name")
            sHomePhone = util.DsStrField(ds.Tables(0), 0, "Home_Phone")
            sCellPhone = util.DsStrField(ds.Tables(0), 0, "Cell_Phone")
            sEmail = util.DsStrField(ds.Tables(0), 0, "Email")
            sParent1 = util.DsStrField(ds.Tables(0), 0, "Parent1")
            sParent2 = util.DsStrField(ds.Tables(0), 0, "Parent2")
            sAddress = util.DsStrField(ds.Tables(0), 0, "Address")
            sPlayerComments = util.DsStrField(ds.Tables(0), 0, "Player_Comments")
            bIsActive = util.BoolToString(util.DsIntField(ds.Tables(0), 0, "Is_Active"), "True", "False")
            iPlayerNumber = util.DsIntField(ds.Tables(0), 0, "Player_Number")
         End If

      Catch ex As Exception
         Throw New Exception("clsPlayers.GetPlayerForSeasonAndName->" & ex.Message, ex)
      End Try
   End Sub

   ''' <summary>
   ''' Loads a player by Player_ID into the fields; if iParmSeasonID is given, it also loads that
   ''' season's squad number. The parameter is used only for that second query and does not change
   ''' Season_ID.
   ''' </summary>
   Public Sub GetPlayerForID(Optional iParmSeasonID As Integer = -1)
      Try
         Dim ds As New DataSet
         Dim iRecCount As Integer
         Dim sSQL As String
         Dim sVal As String
         sVal = ""

         ' Needs Player_ID set; if no Players row matches, the fields keep their previous values.
         If iPlayerID = -1 Then
            Throw New Exception("Programming Error! Player ID not passed in to method.")
         End If

         'Get the player
         sSQL = "SELECT Player_ID, Player_Name, First_Name, Last_Name, " &
                "Home_Phone, Cell_Phone, Email, Parent1, Parent2, Address, Player_Comments, " &
                "Is_Active " &
                "FROM Players " &
                "WHERE Player_ID = " & iPlayerID
         db.ExecSQL(sSQL, iRecCount, ds)

         If iRecCount > 0 Then
            iPlayerID = util.DsIntField(ds.Tables(0), 0, "Player_ID")
            iSeasonID = util.DsIntField(ds.Tables(0), 0, "Season_ID")
            sPlayerName = util.DsStrField(ds.Tables(0), 0, "Player_Name")
            sPlayerFirstName = util.DsStrField(ds.Tables(0), 0, "First_Name")
            sPlayerLastName = util.DsStrField(ds.Tables(0), 0, "Last_Name")
            sHomePhone = util.DsStrField(ds.Tables(0), 0, "Home_Phone")
            sCellPhone = util.DsStrField(ds.Tables(0), 0, "Cell_Phone")
            sEmail = util.DsStrField(ds.Tables(0), 0, "Email")
            sParent1 = util.DsStrField(ds.Tables(0), 0, "Parent1")
            sParent2 = util.DsStrField(ds.Tables(0), 0, "Parent2")
            sAddress = util.DsStrField(ds.Tables(0), 0, "Address")
            sPlayerComments = util.DsStrField(ds.Tables(0), 0, "Player_Comments")
            bIsActive = util.BoolToString(util.DsIntField(ds.Tables(0), 0, "Is_Active"), "True", "False")
         End If

         'Get the players current squad number (if a Season ID was passed in)
         If iParmSeasonID <> -1 Then
            ' The squad number lives on the Season_Players link, not on Players, so it needs its
            ' own query keyed by both IDs.
            sSQL = "SELECT Player_Number " &
                   "FROM Season_Players " &
                   "WHERE Player_ID = " & iPlayerID &
                   " AND Season_ID = " & iParmSeasonID
            db.ExecScalarSQL(sSQL, sVal)
            ' No link row for that season gives 0; otherwise the string is converted, so "7" gives
            ' 7.
            iPlayerNumber = IIf(sVal <> "", sVal, 0)
         End If

      Catch ex As Exception
         Throw New Exception("clsPlayers.GetPlayerForID->" & ex.Message, ex)
      End Try
   End Sub


   ''' <summary>
   ''' Inserts a Players row from the fields, then stores the new row's ID in Player_ID. Only
   ''' Player_Name is required. First and last names are always written as quoted text, while the
   ''' optional contact fields go through util.StrOrNull.
   ''' </summary>
   Public Sub AddPlayer()
      Try
         Dim iRecCount As Integer
         Dim sSQL As String

         If sPlayerName = "" Then
            Throw New Exception("Programming Error! No Player Name passed in to method.")
         End If

         sSQL = "INSERT INTO Players " &
                "(Player_Name, First_Name, Last_Name, Home_Phone, Cell_Phone, " &
                "Email, Parent1, Parent2, Address, Player_Comments, Is_Active) " &
                "VALUES " &
                "('" & util.AddApostrophe(sPlayerName) & "', " & _
                                "'" & util.AddApostrophe(sPlayerFirstName) & "', " & _
                                "'" & util.AddApostrophe(sPlayerLastName) & "', " & _
                                util.StrOrNull(sHomePhone) & ", " & _
                                util.StrOrNull(sCellPhone) & ", " & _
                                util.StrOrNull(sEmail) & ", " & _
                                util.StrOrNull(sParent1) & ", " & _
                                util.StrOrNull(sParent2) & ", " & _
                                util.StrOrNull(sAddress) & ", " & _
                                util.StrOrNull(sPlayerComments) & ", " & _
                                util.BoolValue(bIsActive) & ")"
         db.ExecSQL(sSQL, iRecCount, Nothing)

         ' The new ID is read back as the largest Player_ID, so this assumes IDs grow with each
         ' insert. If the insert reports no rows, Player_ID keeps its old value.
         If iRecCount > 0 Then
            sSQL = "SELECT MAX(Player_ID) FROM Players"
            db.ExecScalarSQL(sSQL, iPlayerID)
         End If

      Catch ex As Exception
         Throw New Exception("clsPlayers.AddPlayer->" & ex.Message, ex)
      End Try
   End Sub

   ''' <summary>
   ''' Needs Player_ID set. Every column is rewritten from the current fields, so load the player
   ''' first (GetPlayerForID) or set every property, or values that were never set replace the
   ''' stored ones. No error is raised if no row matches.
   ''' </summary>
   Public Sub UpdatePlayer()
      Try
         Dim iRecCount As Integer
         Dim sSQL As String

         If iPlayerID = -1 Then
            Throw New Exception("Programming Error! No Player ID passed in to method.")
         End If

         sSQL = "UPDATE Players " &
                "SET " &
                "Player_Name = '" & util.AddApostrophe(sPlayerName) & "', " &
                "First_Name = '" & util.AddApostrophe(sPlayerFirstName) & "', " &
                "Last_Name = '" & util.AddApostrophe(sPlayerLastName) & "', " &
                "Home_Phone = " & util.StrOrNull(sHomePhone) & ", " &
                "Cell_Phone = " & util.StrOrNull(sCellPhone) & ", " &
                "Email = " & util.StrOrNull(sEmail) & ", " &
                "Parent1 = " & util.StrOrNull(sParent1) & ", " &
                "Parent2 = " & util.StrOrNull(sParent2) & ", " &
                "Address = " & util.StrOrNull(sAddress) & ", " &
                "Player_Comments = " & util.StrOrNull(sPlayerComments) & ", " &
                "Is_Active = " & util.BoolValue(bIsActive) & " " &
                "WHERE Player_ID = " & iPlayerID
         db.ExecSQL(sSQL, iRecCount, Nothing)

      Catch ex As Exception
         Throw New Exception("clsPlayers.UpdatePlayer->" & ex.Message, ex)
      End Try
   End Sub

   ''' <summary>
   ''' Links Player_ID to Season_ID with the current Player_Number. Both IDs must be set. The number
   ''' goes through util.NumberOrNull, unlike UpdatePlayerInSeason, which writes it as a plain
   ''' number.
   ''' </summary>
   Public Sub AddPlayerToSeason()
      Try
         Dim iRecCount As Integer
         Dim sSQL As String

         If iSeasonID = -1 Or iPlayerID = -1 Then
            Throw New Exception("Programming Error! No Season ID or Player ID passed in to method.")
         End If

         sSQL = "INSERT INTO Season_Players " &
                "(Season_ID, Player_ID, Player_Number) " &
                "VALUES " &
                "(" & iSeasonID & ", " &
                      iPlayerID & ", " &
                      util.NumberOrNull(iPlayerNumber) & ")"
         db.ExecSQL(sSQL, iRecCount, Nothing)

      Catch ex As Exception
         Throw New Exception("clsPlayers.AddPlayerToSeason->" & ex.Message, ex)
      End Try
   End Sub

   ''' <summary>
   ''' Changes only the squad number on the existing link for Player_ID and Season_ID; a missing
   ''' link updates nothing and raises no error.
   ''' </summary>
   Public Sub UpdatePlayerInSeason()
      Try
         Dim iRecCount As Integer
         Dim sSQL As String

         If iSeasonID = -1 Or iPlayerID = -1 Then
            Throw New Exception("Programming Error! No Season ID or Player ID passed in to method.")
         End If

         sSQL = "UPDATE Season_Players SET Player_Number = " & iPlayerNumber & " " &
                "WHERE Player_ID = " & iPlayerID &
                " AND Season_ID = " & iSeasonID
         db.ExecSQL(sSQL, iRecCount, Nothing)

      Catch ex As Exception
         Throw New Exception("clsPlayers.UpdatePlayerInSeason->" & ex.Message, ex)
      End Try
   End Sub

   ''' <summary>
   ''' Deletes only the season link; the Players row and its other seasons stay.
   ''' </summary>
   Public Sub RemovePlayerFromSeason()
      Try
         Dim iRecCount As Integer
         Dim sSQL As String

         If iSeasonID = -1 Or iPlayerID = -1 Then
            Throw New Exception("Programming Error! No Season ID or Player ID passed in to method.")
         End If

         sSQL = "DELETE FROM Season_Players " &
                "WHERE Season_ID = " & iSeasonID &
                " AND Player_ID = " & iPlayerID
         db.ExecSQL(sSQL, iRecCount, Nothing)

      Catch ex As Exception
         Throw New Exception("clsPlayers.RemovePlayerFromSeason->" & ex.Message, ex)
      End Try
   End Sub


   ''' <summary>
   ''' A non-empty scalar means a link row exists, so the result is True exactly when the player is
   ''' linked to Season_ID.
   ''' </summary>
   Public Function IsPlayerOnTeamThisSeason() As Boolean
      Try
         Dim sVal As String
         Dim sSQL As String
         sVal = ""

         If iSeasonID = -1 Or iPlayerID = -1 Then
            Throw New Exception("Programming Error! No Season ID or Player ID passed in to method.")
         End If

         sSQL = "SELECT Player_ID " &
                "FROM Season_Players " &
                "WHERE Season_ID = " & iSeasonID &
                " AND Player_ID = " & iPlayerID
         db.ExecScalarSQL(sSQL, sVal)

         IsPlayerOnTeamThisSeason = (sVal <> "")

      Catch ex As Exception
         Throw New Exception("clsPlayers.IsPlayerOnTeamThisSeason->" & ex.Message, ex)
      End Try
   End Function


   ''' <summary>
   ''' Copies every player link, with squad number, from one season to another and returns how many
   ''' were copied. It works by overwriting the shared fields, so afterwards Season_ID holds
   ''' iNewSeasonID and Player_ID and Player_Number hold the last row copied. An error partway
   ''' through leaves the earlier inserts in place.
   ''' </summary>
   Public Function CopyPlayersToNewSeason(iOldSeasonID As Integer, iNewSeasonID As Integer) As Integer
      Try
         Dim i As Integer
         Dim dt As DataTable

         iSeasonID = iOldSeasonID
         ' GetPlayersForSeasonID reads the season from the field, so the old ID must be set just
         ' before this call.
         dt = GetPlayersForSeasonID()

         ' Switched once before the loop, because AddPlayerToSeason reads Season_ID from the same
         ' field.
         iSeasonID = iNewSeasonID
         For i = 0 To dt.Rows.Count - 1
            iPlayerID = util.DsIntField(dt, i, "Player_ID")
            iPlayerNumber = util.DsIntField(dt, i, "Player_Number")
            AddPlayerToSeason()
         Next

         ' After a VB For loop ends normally, i is one past the last index, so three rows give 3
         ' and an empty season gives 0.
         CopyPlayersToNewSeason = i

      Catch ex As Exception
         Throw New Exception("clsPlayers.CopyPlayersToNewSeason->" & ex.Message, ex)
      End Try
   End Function

   ''' <summary>
   ''' Returns the Season_Player_ID for Season_ID and Player_ID, or -1 when the player is not linked
   ''' to that season.
   ''' </summary>
   Public Function GetSeasonPlayerID() As Integer
      Try
         Dim sVal As String
         Dim sSQL As String
         sVal = ""

         If iSeasonID = -1 Or iPlayerID = -1 Then
            Throw New Exception("Programming Error! No Season ID or Player ID passed in to method.")
         End If

         sSQL = "SELECT Season_Player_ID " &
                "FROM Season_Players " &
                "WHERE Season_ID = " & iSeasonID &
                " AND Player_ID = " & iPlayerID
         db.ExecScalarSQL(sSQL, sVal)

         ' A found value such as "42" is converted to 42; an empty scalar means no link row and
         ' gives -1.
         GetSeasonPlayerID = IIf(sVal <> "", sVal, -1)

      Catch ex As Exception
         Throw New Exception("clsPlayers.GetSeasonPlayerID->" & ex.Message, ex)
      End Try
   End Function

#End Region

#Region "Properties"
   ''' <summary>
   ''' The ID properties are also how inputs are passed to the methods above, and several methods
   ''' overwrite them, so read them back after a call rather than assuming they are unchanged.
   ''' </summary>
   Public Property Player_ID() As Integer
      Get
         Player_ID = iPlayerID
      End Get
      Set(ByVal value As Integer)
         iPlayerID = value
      End Set
   End Property

   ''' <summary>
   ''' Changed by GetPlayerForSeasonAndName and CopyPlayersToNewSeason, and set back to -1 only by
   ''' New.
   ''' </summary>
   Public Property Season_ID() As Integer
      Get
         Season_ID = iSeasonID
      End Get
      Set(ByVal value As Integer)
         iSeasonID = value
      End Set
   End Property

   Public Property Team_ID() As Integer
      Get
         Team_ID = iTeamID
      End Get
      Set(ByVal value As Integer)
         iTeamID = value
      End Set
   End Property

   Public Property Player_Name() As String
      Get
         Player_Name = sPlayerName
      End Get
      Set(ByVal value As String)
         sPlayerName = value
      End Set
   End Property

   Public Property Player_First_Name() As String
      Get
         Player_First_Name = sPlayerFirstName
      End Get
      Set(ByVal value As String)
         sPlayerFirstName = value
      End Set
   End Property

   Public Property Player_Last_Name() As String
      Get
         Player_Last_Name = sPlayerLastName
      End Get
      Set(ByVal value As String)
         sPlayerLastName = value
      End Set
   End Property

   Public Property Parent1() As String
      Get
         Parent1 = sParent1
      End Get
      Set(ByVal value As String)
         sParent1 = value
      End Set
   End Property

   Public Property Parent2() As String
      Get
         Parent2 = sParent2
      End Get
      Set(ByVal value As String)
         sParent2 = value
      End Set
   End Property

   Public Property Address() As String
      Get
         Address = sAddress
      End Get
      Set(ByVal value As String)
         sAddress = value
      End Set
   End Property

   Public Property Home_Phone() As String
      Get
         Home_Phone = sHomePhone
      End Get
      Set(ByVal value As String)
         sHomePhone = value
      End Set
   End Property

   Public Property Cell_Phone() As String
      Get
         Cell_Phone = sCellPhone
      End Get
      Set(ByVal value As String)
         sCellPhone = value
      End Set
   End Property

   Public Property Email() As String
      Get
         Email = sEmail
      End Get
      Set(ByVal value As String)
         sEmail = value
      End Set
   End Property

   Public Property Player_Comments() As String
      Get
         Player_Comments = sPlayerComments
      End Get
      Set(ByVal value As String)
         sPlayerComments = value
      End Set
   End Property

   Public Property Is_Active() As Boolean
      Get
         Is_Active = bIsActive
      End Get
      Set(ByVal value As Boolean)
         bIsActive = value
      End Set
   End Property

   ''' <summary>
   ''' Filled by GetPlayerForSeasonAndName and, when a season is given, by GetPlayerForID; written
   ''' by AddPlayerToSeason and UpdatePlayerInSeason.
   ''' </summary>
   Public Property Player_Number() As Integer
      Get
         Player_Number = iPlayerNumber
      End Get
      Set(ByVal value As Integer)
         iPlayerNumber = value
      End Set
   End Property
#End Region
End Class
