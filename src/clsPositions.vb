' Wraps one row of the Positions table and the queries around it, using the private fields as both
' the input and the output of each call. Callers set Scheme_ID, Position_ID or Position_Name
' through the properties, then call a method. Lookup subs copy the first matching row back into
' those fields, while list functions return the first table of the DataSet that db.ExecSQL fills.
' The constructor sets both IDs to -1, and each method that needs an ID throws before building any
' SQL while it is still -1. Each query method rethrows errors with a prefix naming where they
' failed and keeps the original as the inner exception.
Option Strict On
Public Class clsPositions
    Private db As clsDataAccess
    Private util As clsUtilityLib
    ''' <summary>
    ''' Set to -1 in New so methods can tell an unset ID from a real one.
    ''' </summary>
    Private iPositionID As Integer
    Private iSchemeID As Integer
    ''' <summary>
    ''' Has no sentinel, so a block number that is never assigned stays 0 and AddPosition inserts 0.
    ''' </summary>
    Private iBlockNum As Integer
    ''' <summary>
    ''' Starts as Nothing, and VB compares Nothing as equal to "", so GetPositionForSchemeAndName
    ''' rejects a name that was never set.
    ''' </summary>
    Private sPositionName As String
    Public Sub New()
        Try
            db = New clsDataAccess
            util = New clsUtilityLib
            iSchemeID = -1
            iPositionID = -1
        Catch ex As Exception
            Throw New Exception("clsPositions.New->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Needs Scheme_ID set and returns every position of that scheme sorted by Block_Num, without
    ''' changing the object's fields.
    ''' </summary>
    Public Function GetPositionsForScheme() As DataTable
        Try
            Dim dsDataSet As New DataSet
            Dim cRecordsAffected As Integer
            Dim sSQL As String

            If iSchemeID = -1 Then
                Throw New Exception("Programming Error! No Scheme ID passed in to method.")
            End If

            sSQL = "SELECT Position_ID, Scheme_ID, Block_Num, Position_Name" _
                & " FROM Positions WHERE Scheme_ID = " & CStr(iSchemeID) & " ORDER BY Block_Num ASC"
            Call db.ExecSQL(sSQL, cRecordsAffected, dsDataSet)

            Return dsDataSet.Tables(0)
        Catch ex As Exception
            Throw New Exception("clsPositions.GetPositionsForScheme->" & ex.Message, ex)
        End Try
    End Function
    ''' <summary>
    ''' Looks up a position by Scheme_ID plus exact Position_Name and loads the first matching row
    ''' into the fields. When nothing matches, the fields keep their previous values, so Position_ID
    ''' stays -1 on a fresh object and callers can test for that.
    ''' </summary>
    Public Sub GetPositionForSchemeAndName()
        Try
            Dim dsDataSet As New DataSet
            Dim cRecordsAffected As Integer
            Dim sSQL As String

            If iSchemeID = -1 Or sPositionName = "" Then
                Throw New Exception("Programming Error! Scheme ID or Position Name not passed in to method.")
            End If

            sSQL = "SELECT Position_ID, Scheme_ID, Block_Num, Position_Name" _
                & " FROM Positions WHERE Scheme_ID = " & CStr(iSchemeID) _
                & " AND Position_Name = '" & util.AddApostrophe(sPositionName) & "'"
            Call db.ExecSQL(sSQL, cRecordsAffected, dsDataSet)

            If cRecordsAffected > 0 Then
                iPositionID = util.DsIntField(dsDataSet.Tables(0), 0, "Position_ID")
                iSchemeID = util.DsIntField(dsDataSet.Tables(0), 0, "Scheme_ID")
                iBlockNum = util.DsIntField(dsDataSet.Tables(0), 0, "Block_Num")
                sPositionName = util.DsStrField(dsDataSet.Tables(0), 0, "Position_Name", False)
            End If

        Catch ex As Exception
            Throw New Exception("clsPositions.GetPositionForSchemeAndName->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads all fields from the row whose Position_ID was set beforehand; a missing row leaves
    ''' the fields as they were.
    ''' </summary>
    Public Sub GetPositionForID()
        Try
            Dim dsDataSet As New DataSet
            Dim cRecordsAffected As Integer
            Dim sSQL As String

            If iPositionID = -1 Then
                Throw New Exception("Programming Error! Position ID not passed in to method.")
            End If

            sSQL = "SELECT Position_ID, Scheme_ID, Block_Num, Position_Name" _
                & " FROM Positions WHERE Position_ID = " & CStr(iPositionID)
            Call db.ExecSQL(sSQL, cRecordsAffected, dsDataSet)

            If cRecordsAffected > 0 Then
                iPositionID = util.DsIntField(dsDataSet.Tables(0), 0, "Position_ID")
                iSchemeID = util.DsIntField(dsDataSet.Tables(0), 0, "Scheme_ID")
                iBlockNum = util.DsIntField(dsDataSet.Tables(0), 0, "Block_Num")
                sPositionName = util.DsStrField(dsDataSet.Tables(0), 0, "Position_Name", False)
            End If

        Catch ex As Exception
            Throw New Exception("clsPositions.GetPositionForID->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Takes the season as an argument rather than from a field. It joins Positions to Schemes so
    ''' each position name used by any scheme in that season appears once; for example, "Pivot" in
    ''' two schemes yields one row.
    ''' </summary>
    Public Function GetPositionsForSeasonID(ByVal iSeasonID As Integer) As DataTable
        Try
            Dim dsDataSet As New DataSet
            Dim cRecordsAffected As Integer
            Dim sSQL As String

            sSQL = "SELECT DISTINCT(Position_Name) FROM Positions, Schemes" _
                & " WHERE Schemes.Season_ID = " & CStr(iSeasonID) _
                & " And Positions.Scheme_ID=Schemes.Scheme_ID"
            Call db.ExecSQL(sSQL, cRecordsAffected, dsDataSet)

            Return dsDataSet.Tables(0)
        Catch ex As Exception
            Throw New Exception("clsPositions.GetPositionsForSeasonID->" & ex.Message, ex)
        End Try
    End Function
    ''' <summary>
    ''' Inserts a row from the current Scheme_ID, Block_Num and Position_Name. The new Position_ID
    ''' is not read back, so iPositionID keeps its old value.
    ''' </summary>
    Public Sub AddPosition()
        Try
            Dim cRecordsAffected As Integer
            Dim sSQL As String

            If iSchemeID = -1 Then
                Throw New Exception("Programming Error! No Scheme ID passed in to method.")
            End If


            sSQL = "INSERT INTO Positions (Scheme_ID, Block_Num, Position_Name)" _
                    & " VALUES (" _
                    & CStr(iSchemeID) & ", " _
                    & CStr(iBlockNum) & ", '" _
                    & util.AddApostrophe(sPositionName) & "')"
            Call db.ExecSQL(sSQL, cRecordsAffected)

        Catch ex As Exception
            Throw New Exception("clsPositions.AddPosition->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Removes every position of the set scheme in one statement; the affected-row count is not
    ''' checked.
    ''' </summary>
    Public Sub DeletePositionsForScheme()
        Try
            Dim cRecordsAffected As Integer
            Dim sSQL As String

            If iSchemeID = -1 Then
                Throw New Exception("Programming Error! No Scheme ID passed in to method.")
            End If

            sSQL = "DELETE FROM Positions WHERE Scheme_ID = " & CStr(iSchemeID)
            Call db.ExecSQL(sSQL, cRecordsAffected)

        Catch ex As Exception
            Throw New Exception("DeletePositionsForScheme->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' The properties give plain field access, and setting them is how the lookup, insert and
    ''' delete methods receive their inputs.
    ''' </summary>
    Public Property Position_ID() As Integer
        Get
            Return iPositionID
        End Get
        Set(ByVal Value As Integer)
            iPositionID = Value
        End Set
    End Property
    Public Property Scheme_ID() As Integer
        Get
            Return iSchemeID
        End Get
        Set(ByVal Value As Integer)
            iSchemeID = Value
        End Set
    End Property
    Public Property Block_Num() As Integer
        Get
            Return iBlockNum
        End Get
        Set(ByVal Value As Integer)
            iBlockNum = Value
        End Set
    End Property
    Public Property Position_Name() As String
        Get
            Return sPositionName
        End Get
        Set(ByVal Value As String)
            sPositionName = Value
        End Set
    End Property
End Class
