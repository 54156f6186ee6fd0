' Holds one practice plan row and runs the insert, update, lookup, list and delete statements on
' Practice_Plans using the object's own fields. Callers fill Season_ID, Practice_Plan_ID and the
' text and date fields through the properties, then call a method. GetPlanForID loads the fields
' back from the database, while GetPlansForSeasonID returns the first table of the DataSet that
' db.ExecSQL fills. The constructor sets both IDs to -1, and methods that need an ID throw while
' it is still -1. Each method rethrows errors with a prefix marking where they failed and keeps
' the original as the inner exception.
Option Strict On
Public Class clsPracticePlan
    Private db As clsDataAccess
    Private util As clsUtilityLib
    Private iPlanID As Integer
    Private iSeasonID As Integer
    ''' <summary>
    ''' Defaults to Date.MinValue when never set, and InsertPlan and UpdatePlan then write that
    ''' value.
    ''' </summary>
    Private dtPracticeDate As Date
    Private sShortDesc As String
    Private sPlan As String
    Private sComments As String
    Public Sub New()
        Try
            db = New clsDataAccess
            util = New clsUtilityLib
            iSeasonID = -1
            iPlanID = -1
        Catch ex As Exception
            Throw New Exception("clsPracticePlan.New->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Inserts the plan and returns its new ID by reading MAX(Practice_Plan_ID) afterwards, so the
    ''' result is the highest ID in the table at that moment. The ID is not stored in iPlanID.
    ''' </summary>
    Public Function InsertPlan() As Integer
        Try
            Dim cRecordsAffected As Integer
            Dim sSQL As String
            Dim sPlanID As String = ""

            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! No Season ID passed in to method.")
            End If


            sSQL = "INSERT INTO Practice_Plans (Season_ID, Practice_Date, Short_Description, Plan, Comments)" _
                    & " VALUES (" _
                    & CStr(iSeasonID) & ", '" _
                    & util.FormatDate(dtPracticeDate) & "', '" _
                    & util.AddApostrophe(sShortDesc) & "', '" _
                    & util.AddApostrophe(sPlan) & "', '" _
                    & util.AddApostrophe(sComments) & "')"
            Call db.ExecSQL(sSQL, cRecordsAffected)

            ' The MAX query runs only when the insert reports at least one affected row; otherwise
            ' sPlanID stays "".
            If cRecordsAffected > 0 Then
                sSQL = "SELECT MAX(Practice_Plan_ID) FROM Practice_Plans"
                Call db.ExecScalarSQL(sSQL, sPlanID)
            End If

            ' IIf returns Object, so CInt converts whichever branch is chosen: a scalar of "57"
            ' gives 57, while "" gives -1, the same sentinel the constructor uses.
            Return CInt(IIf(sPlanID <> "", sPlanID, -1))
        Catch ex As Exception
            Throw New Exception("clsPracticePlan.InsertPlan->" & ex.Message, ex)
        End Try
    End Function
    ''' <summary>
    ''' Rewrites every column of the row with the current field values, so fields left unset
    ''' overwrite stored data with their defaults; both IDs must be set first.
    ''' </summary>
    Public Sub UpdatePlan()
        Try
            Dim cRecordsAffected As Integer
            Dim sSQL As String

            If iPlanID = -1 Or iSeasonID = -1 Then
                Throw New Exception("Programming Error! Practice Plan ID or Season ID not passed in to method.")
            End If

            sSQL = "UPDATE Practice_Plans SET Season_ID = " & CStr(iSeasonID) _
                            & ", Practice_Date = '" & util.FormatDate(dtPracticeDate) _
                            & "', Short_Description = '" & util.AddApostrophe(sShortDesc) _
                            & "', Plan = '" & util.AddApostrophe(sPlan) _
                            & "', Comments = '" & util.AddApostrophe(sComments) _
                            & "' WHERE Practice_Plan_ID = " & CStr(iPlanID)
            Call db.ExecSQL(sSQL, cRecordsAffected)

        Catch ex As Exception
            Throw New Exception("clsPracticePlan.UpdatePlan->" & ex.Message, ex)
        End Try
    End Sub
    Public Sub GetPlanForID()
        Try
            Dim dsDataSet As New DataSet
            Dim cRecordsAffected As Integer
            Dim sSQL As String

            If iPlanID = -1 Then
                Throw New Exception("Programming Error! No Practice Plan ID passed in to method.")
            End If

            sSQL = "SELECT Practice_Plan_ID, Season_ID, Practice_Date, Short_Description, Plan" _
                    & ", Comments FROM Practice_Plans WHERE Practice_Plan_ID = " & CStr(iPlanID)
            Call db.ExecSQL(sSQL, cRecordsAffected, dsDataSet)

            If cRecordsAffected > 0 Then
                iPlanID = util.DsIntField(dsDataSet.Tables(0), 0, "Practice_Plan_ID")
                iSeasonID = util.DsIntField(dsDataSet.Tables(0), 0, "Season_ID")
                ' The date comes back as text, is wrapped in # delimiters and converted with
                ' CDate. The stored text must be in a form CDate accepts, or the catch block
                ' reports the conversion error.
                dtPracticeDate = CDate("#" & util.DsStrField(dsDataSet.Tables(0), 0, "Practice_Date", False) & "#")
                sShortDesc = util.DsStrField(dsDataSet.Tables(0), 0, "Short_Description", False)
                sPlan = util.DsStrField(dsDataSet.Tables(0), 0, "Plan", False)
                sComments = util.DsStrField(dsDataSet.Tables(0), 0, "Comments", False)
            End If

        Catch ex As Exception
            Throw New Exception("clsPracticePlan.GetPlan->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Lists the season's plans with no ORDER BY, so row order is whatever the database returns.
    ''' </summary>
    Public Function GetPlansForSeasonID() As DataTable
        Try
            Dim dsDataSet As New DataSet
            Dim cRecordsAffected As Integer
            Dim sSQL As String

            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! No Season ID passed in to method.")
            End If

            sSQL = "SELECT Practice_Plan_ID, Season_ID, Practice_Date, Short_Description, Plan" _
                    & ", Comments FROM Practice_Plans WHERE Season_ID = " & CStr(iSeasonID)
            Call db.ExecSQL(sSQL, cRecordsAffected, dsDataSet)

            Return dsDataSet.Tables(0)
        Catch ex As Exception
            Throw New Exception("clsPracticePlan.GetPlans->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Deletes by Practice_Plan_ID only; the affected-row count is not checked, and the object's
    ''' fields are left as they were.
    ''' </summary>
    Public Sub DeletePlan()
        Try
            Dim cRecordsAffected As Integer
            Dim sSQL As String

            If iPlanID = -1 Then
                Throw New Exception("Programming Error! No Practice Plan ID passed in to method.")
            End If

            sSQL = "DELETE FROM Practice_Plans WHERE Practice_Plan_ID = " & CStr(iPlanID)
            Call db.ExecSQL(sSQL, cRecordsAffected)

        Catch ex As Exception
            Throw New Exception("clsPracticePlan.DeletePlan->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' The properties expose the fields directly with no validation; assigning -1 to an ID puts it
    ''' back into the unset state the checks look for.
    ''' </summary>
    Public Property Practice_Plan_ID() As Integer
        Get
            Return iPlanID
        End Get
        Set(ByVal Value As Integer)
            iPlanID = Value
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
    Public Property Practice_Date() As Date
        Get
            Return dtPracticeDate
        End Get
        Set(ByVal Value As Date)
            dtPracticeDate = Value
        End Set
    End Property
    Public Property Short_Description() As String
        Get
            Return sShortDesc
        End Get
        Set(ByVal Value As String)
            sShortDesc = Value
        End Set
    End Property
    Public Property Plan() As String
        Get
            Return sPlan
        End Get
        Set(ByVal Value As String)
            sPlan = Value
        End Set
    End Property
    Public Property Comments() As String
        Get
            Return sComments
        End Get
        Set(ByVal Value As String)
            sComments = Value
        End Set
    End Property
End Class
