''' <summary>
''' Manages scheme rows for a season and, through clsPositions, copies a season's schemes with their
''' positions into another season. Season_ID, Scheme_ID and Scheme_Name live in fields that callers
''' set before each call, with -1 meaning an ID is unset. AddScheme inserts a row and reads
''' MAX(Scheme_ID) back into iSchemeID. CopySchemesToSeason relies on that: after each AddScheme it
''' uses the new iSchemeID as the parent for the copied positions. The counting queries turn an
''' empty scalar result into 0.
''' </summary>
Public Class clsSchemes
    Private db As clsDataAccess
    Private util As clsUtilityLib
    Private iSchemeID As Integer
    Private iSeasonID As Integer
    Private sSchemeName As String
    Public Sub New()
        Try
            db = New clsDataAccess
            util = New clsUtilityLib
            iSeasonID = -1
            iSchemeID = -1
        Catch ex As Exception
            Throw New Exception("clsSchemes.New->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Needs Season_ID and returns the season's schemes ordered by Scheme_ID, the order in which
    ''' CopySchemesToSeason walks them.
    ''' </summary>
    Public Function GetSchemesForTeamAndSeason() As DataTable
        Try
            Dim dsDataSet As New DataSet
            Dim cRecordsAffected As Integer
            Dim sSQL As String

            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! No Season ID passed in to method.")
            End If

            sSQL = "SELECT Scheme_ID, Season_ID, Scheme_Name" _
                & " FROM Schemes WHERE Season_ID = " & CStr(iSeasonID) & " ORDER BY Scheme_ID ASC"
            Call db.ExecSQL(sSQL, cRecordsAffected, dsDataSet)

            Return dsDataSet.Tables(0)
        Catch ex As Exception
            Throw New Exception("clsSchemes.GetSchemesForTeamAndSeason->" & ex.Message, ex)
        End Try
    End Function
    Public Function GetSchemeCountForSeason() As Integer
        Try
            Dim sCount As String = ""
            Dim sSQL As String

            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! No Season ID passed in to method.")
            End If

            sSQL = "SELECT COUNT(Scheme_ID) FROM Schemes WHERE Season_ID = " & CStr(iSeasonID)
            Call db.ExecScalarSQL(sSQL, sCount)

            ' Empty scalar text is treated as zero schemes; otherwise the count text is converted
            ' with CInt.
            Return CInt(IIf(sCount = "", 0, sCount))
        Catch ex As Exception
            Throw New Exception("clsSchemes.GetSchemesForTeamAndSeason->" & ex.Message, ex)
        End Try
    End Function
    ''' <summary>
    ''' Requires Season_ID and a non-empty name; since Nothing compares equal to "" in VB, an unset
    ''' name also throws.
    ''' </summary>
    Public Sub AddScheme()
        Try
            Dim cRecordsAffected As Integer
            Dim sSQL As String

            If iSeasonID = -1 Or sSchemeName = "" Then
                Throw New Exception("Programming Error! Season ID or Scheme Name not passed in to method.")
            End If

            sSQL = "INSERT INTO Schemes (Season_ID, Scheme_Name)" _
                    & " VALUES (" _
                    & CStr(iSeasonID) & ", '" _
                    & util.AddApostrophe(sSchemeName) & "')"
            Call db.ExecSQL(sSQL, cRecordsAffected)

            ' Sets iSchemeID to the highest Scheme_ID in the table, taken as the row just
            ' inserted. This is the ID CopySchemesToSeason attaches copied positions to.
            sSQL = "SELECT MAX(Scheme_ID) FROM Schemes"
            Call db.ExecScalarSQL(sSQL, iSchemeID)
        Catch ex As Exception
            Throw New Exception("clsSchemes.AddScheme->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Copies each scheme of iOldSeasonID, and every position under it, into iNewSeasonID and
    ''' returns how many schemes were copied. The object is left with Season_ID set to the new
    ''' season and with Scheme_ID and Scheme_Name from the last copy.
    ''' </summary>
    Public Function CopySchemesToSeason(ByVal iOldSeasonID As Integer, _
                                    ByVal iNewSeasonID As Integer) As Integer
        Try
            Dim dtOldSchemes As DataTable
            Dim dtOldPositions As DataTable
            Dim iScheme As Integer
            Dim iPos As Integer
            Dim objPos As New clsPositions

            ' Season_ID is switched to the old season only long enough to load its schemes, then
            ' set to the new season that AddScheme inserts into.
            iSeasonID = iOldSeasonID
            dtOldSchemes = GetSchemesForTeamAndSeason()
            iSeasonID = iNewSeasonID

            For iScheme = 0 To dtOldSchemes.Rows.Count - 1
                sSchemeName = util.DsStrField(dtOldSchemes, iScheme, "Scheme_Name", False)
                AddScheme()
                ' objPos points at the old scheme to read its positions, then inside the loop at
                ' the new scheme for each insert, so the read must happen before that
                ' reassignment.
                objPos.Scheme_ID = util.DsIntField(dtOldSchemes, iScheme, "Scheme_ID")
                dtOldPositions = objPos.GetPositionsForScheme()
                For iPos = 0 To dtOldPositions.Rows.Count - 1
                    objPos.Scheme_ID = iSchemeID
                    objPos.Block_Num = util.DsIntField(dtOldPositions, iPos, "Block_Num")
                    objPos.Position_Name = util.DsStrField(dtOldPositions, iPos, "Position_Name", False)
                    objPos.AddPosition()
                Next
            Next
            ' After a For loop the counter is one past its last value, so three schemes (0 to 2)
            ' return 3 and an empty season returns 0.
            Return iScheme
        Catch ex As Exception
            Throw New Exception("clsSchemes.CopySchemesToSeason->" & ex.Message, ex)
        End Try
    End Function
    ''' <summary>
    ''' Returns True when at least one Player_Positions row references a position of the set scheme;
    ''' an empty count result means no players.
    ''' </summary>
    Public Function ArePlayersPositionedInScheme() As Boolean
        Try
            Dim sSQL As String
            Dim iPlayerCount As Integer
            Dim sCount As String = ""

            iPlayerCount = 0
            If iSchemeID = -1 Then
                Throw New Exception("Programming Error! Scheme ID not passed in to method.")
            End If

            sSQL = "SELECT COUNT(*) FROM Positions, Player_Positions" _
                    & " WHERE Positions.Scheme_ID = " & CStr(iSchemeID) _
                    & " AND Player_Positions.Position_ID = Positions.Position_ID"
            Call db.ExecScalarSQL(sSQL, sCount)
            If sCount <> "" Then
                iPlayerCount = CInt(sCount)
            End If

            Return (iPlayerCount > 0)
        Catch ex As Exception
            Throw New Exception("clsSchemes.ArePlayersPositionedInScheme->" & ex.Message, ex)
        End Try
    End Function
    Public Property Scheme_ID() As Integer
        Get
            Return iSchemeID
        End Get
        Set(ByVal Value As Integer)
            iSchemeID = Value
        End Set
    End Property
    Public Property Season_ID() As Integer
        Get
            Return iSeasonID
        End Get
        Set(ByVal Value As Integer)
            iSeasonID = Value
        End Set
    End Property
    Public Property Scheme_Name() As String
        Get
            Return sSchemeName
        End Get
        Set(ByVal Value As String)
            sSchemeName = Value
        End Set
    End Property
End Class
