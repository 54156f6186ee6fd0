' Holds one drill record in private fields and reads and writes it through clsDataAccess, along
' with the age group and drill type lookup tables, building each SQL statement as a string.
' Callers set the properties and call AddDrill or UpdateDrill, or call GetDrill to fill the fields
' from a stored row. DeleteDrill and UpdateDrill act on the ID held in the Drill_ID property. New
' IDs are found by reading the largest key after an insert. DrillTablesExist and CreateDrillTables
' let a caller build the schema, using COUNTER and MEMO column types, before any other call. Every
' method rethrows errors wrapped with its own name prefixed to the message.
Option Explicit On

Public Class clsDrills
    Private db As clsDataAccess
    Private util As clsUtilityLib

    ''' <summary>
    ''' A value of -1 means no drill is loaded. UpdateDrill needs a value above -1 and DeleteDrill
    ''' needs one above 0.
    ''' </summary>
    Private iDrillID As Integer
    Private iDrillTypeID As Integer
    ''' <summary>
    ''' Not set in New, so it starts at 0 until a property set or GetDrill changes it.
    ''' </summary>
    Private iAgeGroupID As Integer
    Private sDrillName As String
    Private sDrill As String
    Private sComments As String
    ''' <summary>
    ''' Filled only by GetDrill from its subqueries. Exposed read-only, so it goes stale when
    ''' Drill_Type_ID is changed until GetDrill runs again.
    ''' </summary>
    Private sDrillType As String
    Private sAgeGroup As String

    Public Sub New()

        Try
            db = New clsDataAccess
            util = New clsUtilityLib

            ' Only the two IDs get a -1 marker here; iAgeGroupID keeps the Integer default of 0.
            iDrillID = -1
            iDrillTypeID = -1

        Catch ex As Exception
            Throw New Exception("clsDrills.New->" & ex.Message, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Inserts the current field values as a new Drills row. Returns the new Drill_ID, or -1 when
    ''' Drill_Name or Drill is empty or no row was inserted.
    ''' </summary>
    Public Function AddDrill() As Integer

        ' This local shadows the field of the same name, so AddDrill returns the new ID but leaves
        ' the Drill_ID property unchanged. A caller must assign it before calling UpdateDrill or
        ' DeleteDrill.
        Dim iDrillID As Integer
        Dim sDrillID As String
        Dim sSQL As String
        Dim iRecordsAffected As Integer

        Try

            iRecordsAffected = 0
            sDrillID = ""

            ' These are the two NOT NULL columns of Drills. In VB a Nothing string compares equal
            ' to "", so unset fields also skip the insert.
            If sDrillName <> "" And sDrill <> "" Then
                sSQL = "INSERT INTO Drills (Drill_Type_ID, Age_Group_ID, Drill_Name, Drill, Comments) " & _
                    "VALUES (" & util.NumberOrNull(iDrillTypeID) & ", " & util.NumberOrNull(iAgeGroupID) & ", '" & _
                    util.AddApostrophe(sDrillName) & "', '" & util.AddApostrophe(sDrill) & "', " & _
                    util.StrOrNull(sComments, True, True) & ")"
                db.ExecSQL(sSQL, iRecordsAffected, Nothing)
                If iRecordsAffected > 0 Then
                    ' Relies on COUNTER keys increasing, so the newest row carries the highest
                    ' Drill_ID.
                    sSQL = "SELECT MAX(Drill_ID) FROM Drills "
                    db.ExecScalarSQL(sSQL, sDrillID)
                End If

            End If

            ' CInt turns the scalar text into the ID, for example "17" becomes 17. When the text
            ' stays empty, the result is -1.
            iDrillID = CInt(IIf(sDrillID <> "", sDrillID, -1))

        Catch ex As Exception
            Throw New Exception("clsDrill.AddDrill->" & ex.Message, ex)
        End Try

        Return iDrillID

    End Function


    ''' <summary>
    ''' Writes every editable field back to the row whose Drill_ID matches the field, and returns
    ''' True only if a row changed. The guard accepts an ID of 0.
    ''' </summary>
    Public Function UpdateDrill() As Boolean

        Dim iRecordsAffected As Integer
        Dim sSQL As String

        Try
            If iDrillID > -1 And sDrillName <> "" And sDrill <> "" Then
                sSQL = "UPDATE Drills SET Drill_Name = '" & util.AddApostrophe(sDrillName) & "', " & _
                "Drill_Type_ID = " & util.NumberOrNull(iDrillTypeID) & ", " & _
                "Age_Group_ID = " & util.NumberOrNull(iAgeGroupID) & ", " & _
                "Drill = '" & util.AddApostrophe(sDrill) & "', " & _
                "Comments = " & util.StrOrNull(sComments, True, True) & " " & _
                "WHERE Drill_ID = " & iDrillID
                db.ExecSQL(sSQL, iRecordsAffected, Nothing)
            End If

            ' When the guard fails, iRecordsAffected keeps its Integer default of 0, so the result
            ' is False.
            UpdateDrill = CBool(iRecordsAffected > 0)

        Catch ex As Exception
            Throw New Exception("clsDrill.UpdateDrill->" & ex.Message, ex)
        End Try

    End Function


    Public Function DeleteDrill() As Boolean

        Dim iRecordsAffected As Integer
        Dim sSQL As String

        Try
            ' Unlike UpdateDrill's check of above -1, this check needs a positive ID, so a
            ' Drill_ID of 0 is never deleted.
            If iDrillID > 0 Then
                sSQL = "DELETE FROM Drills WHERE Drill_ID = " & iDrillID
                db.ExecSQL(sSQL, iRecordsAffected, Nothing)
            End If

            DeleteDrill = CBool(iRecordsAffected > 0)

        Catch ex As Exception
            Throw New Exception("clsDrill.DeleteDrill->" & ex.Message, ex)
        End Try

    End Function


    ''' <summary>
    ''' Loads one drill by ID into the fields, with its type and age group names read through
    ''' correlated subqueries. If no row matches, every field keeps its previous value.
    ''' </summary>
    Public Sub GetDrill(ByVal iParmDrillID As Integer)

        Dim ds As DataSet
        Dim ds2 As DataSet
        Dim iRecordsAffected As Integer
        Dim sSQL As String

        Try
            ds = New DataSet
            ds2 = New DataSet

            sSQL = "SELECT Drill_ID, Drill_Type_ID, Age_Group_ID, Drill_Name, Drill, Comments, " & _
            "(SELECT Drill_Type FROM Drill_Types WHERE Drill_Type_ID = Drills.Drill_Type_ID) AS Drill_Type, " & _
            "(SELECT Age_Group FROM Age_Groups WHERE Age_Group_ID = Drills.Age_Group_ID) AS Age_Group " & _
            "FROM Drills " & _
            "WHERE Drill_ID = " & iParmDrillID

            db.ExecSQL(sSQL, iRecordsAffected, ds)
            ' Drill_ID is the key, so at most one row comes back, and only row 0 of the first
            ' table is read.
            If iRecordsAffected > 0 Then
                ' The ID is copied from the argument, not the row, and only after a row was found.
                iDrillID = iParmDrillID
                iDrillTypeID = util.DsIntField(ds.Tables(0), 0, "Drill_Type_ID", 0)
                iAgeGroupID = util.DsIntField(ds.Tables(0), 0, "Age_Group_ID", 0)
                sDrillName = util.DsStrField(ds.Tables(0), 0, "Drill_Name", False, Nothing)
                sDrill = util.DsStrField(ds.Tables(0), 0, "Drill", False, Nothing)
                sComments = util.DsStrField(ds.Tables(0), 0, "Comments", False, Nothing)
                sDrillType = util.DsStrField(ds.Tables(0), 0, "Drill_Type", False, Nothing)
                sAgeGroup = util.DsStrField(ds.Tables(0), 0, "Age_Group", False, Nothing)
            End If

        Catch ex As Exception
            Throw New Exception("clsDrill.GetDrill->" & ex.Message, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Returns drills sorted by name, optionally limited to the given drill type IDs and age group
    ''' IDs, with both filters combined by AND. For example, types {2, 5} and ages {1} produce
    ''' "WHERE d.Drill_Type_ID IN (2, 5) AND Age_Group_ID IN (1) ".
    ''' </summary>
    Public Function GetDrills(Optional ByVal iaDrillTypes() As Integer = Nothing, _
                              Optional ByVal iaAgeGroups() As Integer = Nothing) As DataSet

        Dim ds As DataSet
        Dim iRecordsAffected As Integer
        Dim iIndex As Integer
        Dim sWhere As String
        Dim sWhere2 As String
        Dim sSQL As String

        Try
            ds = New DataSet

            sWhere = ""
            sWhere2 = ""

            If Not iaDrillTypes Is Nothing Then
                For iIndex = 0 To iaDrillTypes.Length - 1
                    If iIndex = 0 Then
                        sWhere = "d.Drill_Type_ID IN (" & iaDrillTypes(iIndex)
                    Else
                        sWhere = sWhere & ", " & iaDrillTypes(iIndex)
                    End If
                Next

                ' An empty array runs the loop zero times and leaves sWhere empty, so it filters
                ' nothing, the same as passing Nothing.
                If sWhere <> "" Then
                    sWhere = sWhere & ") "
                End If
            End If

            If Not iaAgeGroups Is Nothing Then
                For iIndex = 0 To iaAgeGroups.Length - 1
                    If iIndex = 0 Then
                        sWhere2 = "Age_Group_ID IN (" & iaAgeGroups(iIndex)
                    Else
                        sWhere2 = sWhere2 & ", " & iaAgeGroups(iIndex)
                    End If
                Next

                If sWhere2 <> "" Then
                    sWhere2 = sWhere2 & ") "
                End If
            End If

            ' The first non-empty filter gets WHERE and the second gets AND. Each fragment ends in
            ' a space, so the text can be joined directly before ORDER BY.
            If sWhere <> "" Then
                sWhere = "WHERE " & sWhere
                If sWhere2 <> "" Then
                    sWhere2 = "AND " & sWhere2
                End If
            Else
                If sWhere2 <> "" Then
                    sWhere2 = "WHERE " & sWhere2
                End If
            End If

            sSQL = "SELECT d.Drill_ID, d.Drill_Type_ID, d.Age_Group_ID, d.Drill_Name, d.Drill, d.Comments, " & _
                " (SELECT Drill_Type FROM Drill_Types WHERE Drill_Type_ID = d.Drill_Type_ID) AS Drill_Type, " & _
                "(SELECT Age_Group FROM Age_Groups WHERE Age_Group_ID = d.Age_Group_ID) AS Age_Group " & _
                "FROM Drills d " & sWhere & sWhere2 & _
                "ORDER BY Drill_Name "


            ' The record count is not checked, so an empty DataSet is returned when nothing
            ' matches.
            db.ExecSQL(sSQL, iRecordsAffected, ds)

            GetDrills = ds

        Catch ex As Exception
            Throw New Exception("clsDrill.GetDrills->" & ex.Message, ex)
        End Try

    End Function


    ''' <summary>
    ''' Tests for the Drills table by running a COUNT on it. Any exception from that query is read
    ''' as "table missing", and the count itself is ignored. Age_Groups and Drill_Types are not
    ''' checked.
    ''' </summary>
    Public Function DrillTablesExist() As Boolean

        Dim bExist As Boolean
        Dim sResult As String
        Dim sSQL As String

        Try
            sResult = ""
            bExist = True

            sSQL = "SELECT COUNT(*) FROM Drills"
            Try
                db.ExecScalarSQL(sSQL, sResult)
            Catch ex As Exception
                ex = Nothing
                bExist = False
            End Try

            DrillTablesExist = bExist

        Catch ex As Exception
            Throw New Exception("clsDrills.DrillTablesExist->" & ex.Message, ex)
        End Try

    End Function


    ''' <summary>
    ''' Creates Age_Groups, Drill_Types and Drills in that order. A failing statement throws and
    ''' stops the later ones, leaving earlier tables in place, so calling this when a table already
    ''' exists raises an error.
    ''' </summary>
    Public Sub CreateDrillTables()

        Dim iRecordsAffected As Integer
        Dim sSQL As String

        Try

            sSQL = "CREATE TABLE Age_Groups " & _
                "(Age_Group_ID COUNTER, " & _
                "Age_Group TEXT(50) NOT NULL, " & _
                "Sort_Order INTEGER NOT NULL, " & _
                "PRIMARY KEY (Age_Group_ID))"
            db.ExecSQL(sSQL, iRecordsAffected, Nothing)

            sSQL = "CREATE TABLE Drill_Types " & _
                       "(Drill_Type_ID COUNTER, " & _
                       "Drill_Type TEXT(50) NOT NULL, " & _
                       "PRIMARY KEY (Drill_Type_ID))"
            db.ExecSQL(sSQL, iRecordsAffected, Nothing)

            ' The two lookup ID columns are plain nullable INTEGERs with no foreign key, so a
            ' drill can exist without a type or age group.
            sSQL = "CREATE TABLE Drills " & _
                    "(Drill_ID COUNTER, " & _
                    "Drill_Type_ID INTEGER, " & _
                    "Age_Group_ID INTEGER, " & _
                    "Drill_Name TEXT(50) NOT NULL, " & _
                    "Drill MEMO NOT NULL, " & _
                    "Comments MEMO, " & _
                    "PRIMARY KEY (Drill_ID))"
            db.ExecSQL(sSQL, iRecordsAffected, Nothing)

        Catch ex As Exception
            Throw New Exception("clsDrills.CreateDrillTables->" & ex.Message, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Appends an age group after the current highest sort order and returns its new ID, or -1 for
    ''' an empty name or a failed insert. The parameter and the local shadow the fields, so the
    ''' current drill's values are untouched.
    ''' </summary>
    Public Function AddAgeGroup(ByVal sAgeGroup As String) As Integer

        Dim iAgeGroupID As Integer
        Dim sAgeGroupID As String
        Dim sSortOrder As String
        Dim sSQL As String
        Dim iSortOrder As Integer
        Dim iRecordsAffected As Integer

        Try

            sSortOrder = ""
            sAgeGroupID = ""

            If sAgeGroup <> "" Then
                sSQL = "SELECT MAX(Sort_Order) FROM Age_Groups "
                db.ExecScalarSQL(sSQL, sSortOrder)
                ' An empty table gives an empty MAX, so the first group gets 1; otherwise a MAX of
                ' "3" gives 4.
                If sSortOrder = "" Then
                    iSortOrder = 1
                Else
                    iSortOrder = CInt(CDbl(sSortOrder) + 1)
                End If
                sSQL = "INSERT INTO Age_Groups (Age_Group, Sort_Order) " & _
                    "VALUES ('" & util.AddApostrophe(sAgeGroup) & "', " & iSortOrder & ")"
                db.ExecSQL(sSQL, iRecordsAffected, Nothing)
                If iRecordsAffected > 0 Then
                    sSQL = "SELECT MAX(Age_Group_ID) FROM Age_Groups "
                    db.ExecScalarSQL(sSQL, sAgeGroupID)
                End If

            End If

            iAgeGroupID = CInt(IIf(sAgeGroupID <> "", sAgeGroupID, -1))

        Catch ex As Exception
            Throw New Exception("clsDrills.AddAgeGroup->" & ex.Message, ex)
        End Try

        Return iAgeGroupID

    End Function


    ''' <summary>
    ''' Renames an age group and, when iSortOrder is 0 or more, also sets its sort order. The
    ''' default of -1 leaves Sort_Order unchanged. Needs an ID above 0.
    ''' </summary>
    Public Function UpdateAgeGroup(ByVal iAgeGroupID As Integer, ByVal sAgeGroup As String, _
                               Optional ByVal iSortOrder As Integer = -1) As Boolean

        Dim iRecordsAffected As Integer
        Dim sSortOrder As String
        Dim sSQL As String

        Try
            iRecordsAffected = 0
            ' Starts as a single space so that "WHERE" stays separated from the closing quote when
            ' no sort order is added. With a sort order of 2 the fragment becomes ", Sort_Order =
            ' 2 ".
            sSortOrder = " "

            If sAgeGroup <> "" And iAgeGroupID > 0 Then

                If iSortOrder > -1 Then
                    sSortOrder = ", Sort_Order = " & iSortOrder & " "
                End If

                sSQL = "UPDATE Age_Groups SET Age_Group = '" & util.AddApostrophe(sAgeGroup) & "'" & _
                       sSortOrder & "WHERE Age_Group_ID = " & iAgeGroupID
                db.ExecSQL(sSQL, iRecordsAffected, Nothing)

            End If

            UpdateAgeGroup = CBool(iRecordsAffected > 0)

        Catch ex As Exception
            Throw New Exception("clsDrills.UpdateAgeGroup->" & ex.Message, ex)
        End Try

    End Function


    ''' <summary>
    ''' Returns age groups by Sort_Order. With bFirstValueNull, a (-1, '', 0) row is added whose
    ''' order of 0 puts it ahead of groups added through AddAgeGroup, which start at 1.
    ''' </summary>
    Public Function GetAgeGroups(Optional ByVal bFirstValueNull As Boolean = False) As DataSet

        Dim ds As DataSet
        Dim iRecordsAffected As Integer
        Dim sSQL As String
        Dim sSubSQL As String

        Try
            ds = New DataSet
            sSubSQL = ""

            If bFirstValueNull Then
                ' UNION removes duplicates, so the many identical rows from this SELECT collapse
                ' to one. When Age_Groups is empty, this branch yields no row at all.
                sSubSQL = "UNION SELECT -1, '', 0 FROM Age_Groups "
            End If

            sSQL = "SELECT Age_Group_ID, Age_Group, Sort_Order " & _
                "FROM Age_Groups " & sSubSQL & "ORDER BY Sort_Order ASC"

            db.ExecSQL(sSQL, iRecordsAffected, ds)

            GetAgeGroups = ds

        Catch ex As Exception
            Throw New Exception("clsDrills.GetAgeGroups->" & ex.Message, ex)
        End Try

    End Function


    Public Function GetAgeGroupID(ByVal sAgeGroup As String) As Integer

        Dim sResult As String
        Dim sSQL As String
        Dim iAgeGroupID As Integer

        Try
            sResult = ""

            sSQL = "SELECT Age_Group_ID FROM Age_Groups" & _
                   " WHERE Age_Group = '" & util.AddApostrophe(sAgeGroup) & "'"
            db.ExecScalarSQL(sSQL, sResult)
            ' Returns -1 when no group has exactly this name.
            iAgeGroupID = CInt(IIf(sResult <> "", sResult, -1))

            GetAgeGroupID = iAgeGroupID

        Catch ex As Exception
            Throw New Exception("clsDrills.GetAgeGroupID->" & ex.Message, ex)
        End Try

    End Function


    ''' <summary>
    ''' Adds a drill type and returns its new ID, found as the highest Drill_Type_ID after the
    ''' insert. Returns -1 for an empty name or when no row was inserted. The locals shadow the
    ''' fields of the same names.
    ''' </summary>
    Public Function AddDrillType(ByVal sDrillType As String) As Integer

        Dim iDrillTypeID As Integer
        Dim sDrillTypeID As String
        Dim sSQL As String
        Dim iRecordsAffected As Integer

        Try

            sDrillTypeID = ""

            If sDrillType <> "" Then
                sSQL = "INSERT INTO Drill_Types (Drill_Type) " & _
                    "VALUES ('" & util.AddApostrophe(sDrillType) & "')"
                db.ExecSQL(sSQL, iRecordsAffected, Nothing)
                If iRecordsAffected > 0 Then
                    sSQL = "SELECT MAX(Drill_Type_ID) FROM Drill_Types "
                    db.ExecScalarSQL(sSQL, sDrillTypeID)
                End If

            End If

            iDrillTypeID = CInt(IIf(sDrillTypeID <> "", sDrillTypeID, -1))

        Catch ex As Exception
            Throw New Exception("clsDrills.AddDrillType->" & ex.Message, ex)
        End Try

        Return iDrillTypeID

    End Function


    Public Function UpdateDrillType(ByVal iDrillTypeID As Integer, _
                                    ByVal sDrillType As String) As Boolean

        Dim iRecordsAffected As Integer
        Dim sSQL As String

        Try
            iRecordsAffected = 0

            ' This guard accepts ID 0, unlike UpdateAgeGroup, which requires an ID above 0.
            If iDrillTypeID > -1 And sDrillType <> "" Then

                sSQL = "UPDATE Drill_Types SET Drill_Type = '" & util.AddApostrophe(sDrillType) & "' " & _
                       "WHERE Drill_Type_ID = " & iDrillTypeID
                db.ExecSQL(sSQL, iRecordsAffected, Nothing)

            End If

            UpdateDrillType = CBool(iRecordsAffected > 0)

        Catch ex As Exception
            Throw New Exception("clsDrills.UpdateDrillType->" & ex.Message, ex)
        End Try

    End Function


    ''' <summary>
    ''' Returns drill types sorted by name. With bFirstValueNull, the (-1, '') row sorts first
    ''' because empty text orders before any name, and it appears only if Drill_Types has at least
    ''' one row.
    ''' </summary>
    Public Function GetDrillTypes(Optional ByVal bFirstValueNull As Boolean = False) As DataSet

        Dim ds As DataSet
        Dim iRecordsAffected As Integer
        Dim sSQL As String
        Dim sSubSQL As String

        Try
            ds = New DataSet
            sSubSQL = ""

            If bFirstValueNull Then
                sSubSQL = "UNION SELECT -1, '' FROM Drill_Types "
            End If

            sSQL = "SELECT Drill_Type_ID, Drill_Type " & _
                "FROM Drill_Types " & sSubSQL & "ORDER BY Drill_Type"

            db.ExecSQL(sSQL, iRecordsAffected, ds)

            GetDrillTypes = ds

        Catch ex As Exception
            Throw New Exception("clsDrills.GetDrillTypes->" & ex.Message, ex)
        End Try

    End Function


    Public Function GetDrillTypeID(ByVal sDrillType As String) As Integer

        Dim sResult As String
        Dim sSQL As String
        Dim iDrillTypeID As Integer

        Try
            sResult = ""

            sSQL = "SELECT Drill_Type_ID FROM Drill_Types" & _
                   " WHERE Drill_Type = '" & util.AddApostrophe(sDrillType) & "'"
            db.ExecScalarSQL(sSQL, sResult)
            ' Returns -1 when no drill type has exactly this name.
            iDrillTypeID = CInt(IIf(sResult <> "", sResult, -1))

            GetDrillTypeID = iDrillTypeID

        Catch ex As Exception
            Throw New Exception("clsDrills.GetDrillTypeID->" & ex.Message, ex)
        End Try

    End Function


#Region "Proties"

    Public Property Drill_ID() As Integer
        Get
            Return iDrillID
        End Get
        Set(ByVal value As Integer)
            iDrillID = value
        End Set
    End Property


    Public Property Drill_Type_ID() As Integer
        Get
            Return iDrillTypeID
        End Get
        Set(ByVal value As Integer)
            iDrillTypeID = value
        End Set
    End Property


    Public Property Age_Group_ID() As Integer
        Get
            Return iAgeGroupID
        End Get
        Set(ByVal value As Integer)
            iAgeGroupID = value
        End Set
    End Property


    Public Property Drill_Name() As String
        Get
            Return sDrillName
        End Get
        Set(ByVal value As String)
            sDrillName = value
        End Set
    End Property


    Public Property Drill() As String
        Get
            Return sDrill
        End Get
        Set(ByVal value As String)
            sDrill = value
        End Set
    End Property


    Public Property Comments() As String
        Get
            Return sComments
        End Get
        Set(ByVal value As String)
            sComments = value
        End Set
    End Property


    ''' <summary>
    ''' Read-only because its value comes only from GetDrill's join and is never written to the
    ''' database.
    ''' </summary>
    Public ReadOnly Property Drill_Type() As String
        Get
            Return sDrillType
        End Get
    End Property


    Public ReadOnly Property Age_Group() As String
        Get
            Return sAgeGroup
        End Get
    End Property


#End Region

End Class
