Option Strict On

''' <summary>
''' Shared helpers for building query text, reading DataTable cells with defaults, time, pace and
''' unit conversions, and filling list controls. Most methods wrap any error with the method name
''' and rethrow it, while the conversion methods return "0" or "0:00" instead.
''' </summary>
Public Class clsUtilityLib

    Public Sub New()
        Try


        Catch ex As Exception
            Throw New Exception("clsUtilityLib.New->" & ex.Message, ex)

        End Try
    End Sub

    Public Function AddApostrophe(ByVal str As String) As String
        'checks all characters in a string for an apostrophe
        'if found, it also adds another apostrophe beside it to escape
        'that character when using the string in MySQL statements
        Try
            Dim iLoc As Integer
            Dim sNewStr As String

            sNewStr = ""

            ' Each pass copies up to and including the next apostrophe, adds a second one, then
            ' keeps only the rest of the string. For example, O'Brien becomes O''Brien. An input
            ' of Nothing gives "".
            iLoc = InStr(str, "'")
            While iLoc > 0
                sNewStr = sNewStr & Microsoft.VisualBasic.Left(str, iLoc) & "'"
                str = Microsoft.VisualBasic.Right(str, Len(str) - iLoc)
                iLoc = InStr(str, "'")
            End While
            sNewStr = sNewStr & str

            Return sNewStr

        Catch ex As Exception
            Throw New Exception("clsUtiltiyLib.AddApostrophe->" & ex.Message, ex)
        End Try
    End Function

    Public Function StrOrNull(ByVal sStr As String, Optional ByVal bReturnStrInQuotes As Boolean = True, Optional ByVal bAddApostrophe As Boolean = True) As Object
        'used to return a string or the string NULL if the string is empty
        '(needed to see if the string needs to be in quotes or not)
        Try
            ' Both "" and Nothing compare equal to "" in VB, so either one gives the bare,
            ' unquoted word NULL.
            If sStr <> "" Then
                ' Apostrophes must be doubled before the wrapping quotes are added, or the
                ' wrapping quotes would be doubled too.
                If bAddApostrophe Then
                    sStr = AddApostrophe(sStr)
                End If

                If bReturnStrInQuotes Then
                    sStr = "'" & sStr & "'"
                End If

            Else
                sStr = "NULL"
            End If
            Return sStr

        Catch ex As Exception
            Throw New Exception("clsUtilityLib.StrOrNull->" & ex.Message, ex)
        End Try
    End Function

    Public Function NumberOrNull(ByVal iNumber As Integer) As String
        'Returns a Number or NULL if the original value was less than 0
        Try
            If iNumber < 0 Then
                ' Negative means NULL. Zero is written as 0.
                Return "NULL"
            Else
                Return CStr(iNumber)
            End If
        Catch ex As Exception
            Throw New Exception("clsUtilityLib.NumberOrNull->" & ex.Message, ex)
        End Try
    End Function

    Public Function NumberOrNull(ByVal fNumber As Double) As String
        'Returns a Number or NULL if the original value was less than 0
        Try
            If fNumber < 0 Then
                Return "NULL"
            Else
                ' Unlike the Integer overload, the number is quoted here.
                Return "'" & CStr(fNumber) & "'"
            End If
        Catch ex As Exception
            Throw New Exception("clsUtilityLib.NumberOrNull->" & ex.Message, ex)
        End Try
    End Function

    Public Function BoolValue(ByVal bValue As Boolean) As Integer
        'used to convert a boolean value into a -1 or 0 (True or False)
        Try
            If bValue Then
                ' -1 for True is the value VB itself gives for CInt(True).
                Return -1
            Else
                Return 0
            End If

        Catch ex As Exception
            Throw New Exception("clsUtilityLib.ConvertBool->" & ex.Message, ex)
        End Try
    End Function

    Public Function BoolToString(ByVal sBoolValue As String, ByVal sTrueString As String, ByVal sFalseString As String) As String
        'returns what string value should be displayed based on string boolean in mySql
        '0 = FALSE
        '<>0 = TRUE
        Try
            ' Only the exact string "0" counts as false, so "", Nothing and "false" all return
            ' sTrueString.
            Return CStr(IIf((sBoolValue) <> "0", sTrueString, sFalseString))

        Catch ex As Exception
            Throw New Exception("clsUtilityLib.BoolToString->" & ex.Message, ex)
        End Try
    End Function

    Public Function DsStrField(ByRef dtbl As DataTable, ByVal iRow As Integer, ByVal sCol As String, Optional ByVal bReturnInQuotes As Boolean = False, Optional ByVal sRetVal As String = Nothing) As String
        'When accessing a datatable, you have to make sure the column and the row
        'you are accessing exist before getting a value or you will get an error
        'This function handles that and returns an empty string unless a different value is specified
        Dim iCol As Integer
        Dim bColStr As Boolean

        Try
            bColStr = True
            Try
                ' Any sCol that parses as an integer is used as a column index, so a column whose
                ' name is all digits can only be reached by position.
                iCol = Integer.Parse(sCol)
                bColStr = False
            Catch ex As FormatException
                'sCol contain a string name
                bColStr = True
            End Try

            With dtbl
                ' A row past the end returns the default unchanged and unquoted. bReturnInQuotes
                ' only applies once the row and column are both found.
                If iRow <= dtbl.Rows.Count - 1 Then
                    If bColStr Then
                        'find iCol from sCol if sCol contains a name instead of an interger
                        If dtbl.Columns.Contains(sCol) Then
                            If .Rows(iRow).IsNull(sCol) Then
                            Else
                                sRetVal = CStr(.Rows(iRow)(sCol))
                            End If
                        Else
                            'column name doesn't exist in datatable
                            Return sRetVal
                        End If
                    Else
                        If dtbl.Columns.Count - 1 >= iCol Then
                            If .Rows(iRow).IsNull(iCol) Then
                            Else
                                sRetVal = CStr(.Rows(iRow)(iCol))
                            End If
                        Else
                            'column number is bigger than the number of column in datatable
                            Return sRetVal
                        End If
                    End If

                    ' A null cell still gets quotes here. With the default Nothing, the result is
                    ' "''".
                    If bReturnInQuotes Then
                        sRetVal = "'" & sRetVal & "'"
                    End If

                End If

            End With

            Return sRetVal

        Catch ex As Exception
            Throw New Exception("clsUtilityLib.DsStrField-> " & ex.Message, ex)
        End Try
    End Function

    Public Function DsIntField(ByRef dtbl As DataTable, ByVal iRow As Integer, ByVal sCol As String, Optional ByVal iRetVal As Integer = 0) As Integer
        'When accessing a datatable, you have to make sure the column and the row
        'you are accessing exist before getting a value or you will get an error
        'This function handles that and returns 0 unless a different value is specified
        Dim iCol As Integer
        Dim bColStr As Boolean

        Try
            bColStr = True
            Try
                ' Same name-or-index rule as in DsStrField. Missing rows, missing columns and null
                ' cells all return iRetVal.
                iCol = Integer.Parse(sCol)
                bColStr = False
            Catch ex As FormatException
                'sCol contain a string name
                bColStr = True
            End Try

            With dtbl
                If iRow <= dtbl.Rows.Count - 1 Then
                    If bColStr Then
                        'find iCol from sCol if sCol contains a name instead of an integer
                        If dtbl.Columns.Contains(sCol) Then
                            If .Rows(iRow).IsNull(sCol) Then
                            Else
                                ' CInt rounds halves to even, so a cell holding 2.5 gives 2 and
                                ' 3.5 gives 4. Text that is not numeric throws and is rethrown
                                ' wrapped.
                                iRetVal = CInt(.Rows(iRow)(sCol))
                            End If

                        Else
                            'column name doesn't exist in datatable
                            Return iRetVal
                        End If
                    Else
                        If dtbl.Columns.Count - 1 >= iCol Then
                            If .Rows(iRow).IsNull(iCol) Then
                            Else
                                iRetVal = CInt(.Rows(iRow)(iCol))
                            End If

                        Else
                            'column number is bigger than the number of column in datatable
                            Return iRetVal
                        End If
                    End If
                End If

            End With

            Return iRetVal

        Catch ex As Exception
            Throw New Exception("clsUtilityLib.DsIntField-> " & ex.Message, ex)
        End Try
    End Function

    Public Function DsFltField(ByRef dtbl As DataTable, ByVal iRow As Integer, ByVal sCol As String, Optional ByVal fRetVal As Double = 0) As Double
        'When accessing a datatable, you have to make sure the column and the row
        'you are accessing exist before getting a value or you will get an error
        'This function handles that and returns 0 unless a different value is specified
        Dim iCol As Integer
        Dim bColStr As Boolean

        Try
            bColStr = True
            Try
                ' Same name-or-index rule as in DsStrField. Missing rows, missing columns and null
                ' cells all return fRetVal.
                iCol = Integer.Parse(sCol)
                bColStr = False
            Catch ex As FormatException
                'sCol contain a string name
                bColStr = True
            End Try

            With dtbl
                If iRow <= dtbl.Rows.Count - 1 Then
                    If bColStr Then
                        'find iCol from sCol if sCol contains a name instead of an integer
                        If dtbl.Columns.Contains(sCol) Then
                            If .Rows(iRow).IsNull(sCol) Then
                            Else
                                fRetVal = CDbl(.Rows(iRow)(sCol))
                            End If

                        Else
                            'column name doesn't exist in datatable
                            Return fRetVal
                        End If
                    Else
                        If dtbl.Columns.Count - 1 >= iCol Then
                            If .Rows(iRow).IsNull(iCol) Then
                            Else
                                fRetVal = CDbl(.Rows(iRow)(iCol))
                            End If

                        Else
                            'column number is bigger than the number of column in datatable
                            Return fRetVal
                        End If
                    End If
                End If

            End With

            Return fRetVal

        Catch ex As Exception
            Throw New Exception("clsUtilityLib.DsFltField-> " & ex.Message, ex)
        End Try
    End Function


    Public Function FormatDateInQuery(ByVal sDateField As String, Optional ByVal bAddFieldToEnd As Boolean = False) As Object
        'Each database handles dates differently. This function will format dates so that MySql handles them
        'correctly. If bAddFieldtoEnd is True, the field will be named the same as the column in the database
        Try
            If bAddFieldToEnd Then
                ' sDateField goes in unquoted, so it must be a column name or expression. The
                ' alias keeps the column name in the result set.
                Return "Format(" & sDateField & ", 'dd-mmm-yyyy') AS " & sDateField
            Else
                Return "Format(" & sDateField & ", 'dd-mmm-yyyy')"

            End If
        Catch ex As Exception
            Throw New Exception("clsUtilityLib.FormatDateInQuery-> " & ex.Message, ex)
        End Try
    End Function


    Public Function DateStrForWhere(ByVal sDate As String) As String
        'the way you specify dates in mySQL [#13/07/2010#] is different than
        'the string format  'yyyy/MM/dd'. It also puts forward slashes in, which
        'causes problems in MYSQL. Dashes don't cause problems in mySQL,
        'so this replaces them. Use this to specify a WHERE clause with a specific date.
        Try
            Dim dt As Date = Nothing
            ' A string that cannot be read as a date throws here, and the error is rethrown
            ' wrapped.
            dt = CDate("#" & sDate & "#")
            Return "Format('" & FormatDate(dt) & "', 'dd-mmm-yyyy')"

        Catch ex As Exception
            Throw New Exception("clsUtilityLib.DateStrForWhere->" & ex.Message, ex)
        End Try
    End Function

    Public Function DateForWhere(ByVal dt As Date) As String
        'the way you specify dates in mySQL [#13/07/2010#] is different than
        'the string format  'yyyy/MM/dd'. It also puts forward slashes in, which
        'causes problems in MYSQL. Dashes don't cause problems in mySQL,
        'so this replaces them. Use this to specify a WHERE clause with a specific date.
        Try
            Return "Format('" & FormatDate(dt) & "', 'dd-mmm-yyyy')"

        Catch ex As Exception
            Throw New Exception("clsUtilityLib.DateStrForWhere->" & ex.Message, ex)
        End Try
    End Function

    Public Function FormatDate(ByVal dt As Date) As String
        'Specific date specifacation is needed for EPI funtion
        'if Epi function is changed, this can be changed also
        Try
            ' MMM gives a month abbreviation, for example 13-Jul-2010.
            FormatDate = Format(dt, "dd-MMM-yyyy")

        Catch ex As Exception
            Throw New Exception("clsUtilityLib.FormatDate->" & ex.Message, ex)
        End Try
    End Function

    Public Function FormatAverage(ByVal dAverage As Double) As String
        Try
            ' "##.#" drops a leading zero, so 0.5 gives ".5", and prints an average under 0.05 as
            ' nothing, so such an average is written "0.0".
            Return CStr(IIf(dAverage >= 0.05, Format(dAverage, "##.#"), "0.0"))

        Catch ex As Exception
            Throw New Exception("clsUtilityLib.FormatAverage->" & ex.Message, ex)
        End Try
    End Function

    Public Function ComputeKilometers(ByVal sMiles As String) As String
        'Note, the dblMilesToKilometers value must match the value in clsClubSeminars.vb
        Try
            Dim iMiles As Double
            Dim iKilometers As Double
            'based on google, 1 mile = 1.60934 kilometers, round 1.6090 / 1.
            Const dblMilesToKMconversion As Double = 1.609
            Const dblKMToMilesconversion As Double = 1 / dblMilesToKMconversion

            iMiles = CDbl(sMiles)
            iKilometers = iMiles * dblMilesToKMconversion
            Return Format(iKilometers, "###0.0")

        Catch ex As Exception
            Return "0"
        End Try
    End Function


    Public Function ComputeMiles(ByVal sKilometers As String) As String
        Try
            Dim iKilometers As Double
            Dim iMiles As Double
            'based on google, 1 mile = 1.60934 kilometers, round 1.6090 / 1.
            Const dblMilesToKMconversion As Double = 1.609
            Const dblKMToMilesconversion As Double = 1 / dblMilesToKMconversion

            iKilometers = CDbl(sKilometers)
            ' For example, 10 km / 1.609 = 6.215, shown as "6.2". The round trip of 10 miles is
            ' 16.1 km and then "10.0" miles.
            iMiles = iKilometers / dblMilesToKMconversion
            Return Format(iMiles, "###0.0")

        Catch ex As Exception
            Return "0"
        End Try
    End Function

    Public Function MinutesToString(ByVal fMinutes As Double) As String
        Dim fHours As Double
        Dim iHours, iMinutes, iSeconds As Integer
        Dim sMinutes, sSeconds As String


        Try
            ' For example, 125.5 minutes gives 2 hours, then 0.0917 h * 60 = 5.5 minutes, so 5
            ' minutes and 0.5 * 60 = 30 seconds, which is "2:05:30". Under one hour, minutes are
            ' not padded, so 7.25 gives "7:15".
            fHours = fMinutes / 60
            iHours = CInt(Int(fHours))
            fMinutes = fHours - iHours
            fMinutes = fMinutes * 60
            iMinutes = CInt(Int(fMinutes))
            fMinutes = fMinutes - iMinutes
            fMinutes = fMinutes * 60
            ' Seconds are rounded with CInt here, while GetTimeForPace truncates them.
            iSeconds = CInt(fMinutes)
            If iSeconds >= 60 Then
                iSeconds = iSeconds - 60
                iMinutes = iMinutes + 1
                If iMinutes >= 60 Then
                    iMinutes = iMinutes - 60
                    iHours = iHours + 1
                End If
            End If

            If iMinutes < 10 Then
                sMinutes = "0" & CStr(iMinutes)
            Else
                sMinutes = CStr(iMinutes)
            End If

            If iSeconds < 10 Then
                sSeconds = "0" & CStr(iSeconds)
            Else
                sSeconds = CStr(iSeconds)
            End If

            If iHours > 0 Then
                Return CStr(iHours) & ":" & sMinutes & ":" & sSeconds
            Else
                Return CStr(iMinutes) & ":" & sSeconds
            End If

        Catch ex As Exception
            Return "0:00"
        End Try
    End Function

    Public Function GetPace(ByVal sTime As String, ByVal fDistance As Double) As String
        'returns pace in min:seconds for the time and distance passed in
        'sTime is in H:M:S format
        Dim fMinutes As Double
        Try
            fMinutes = GetMinutes(sTime)
            ' A distance of 0 gives Infinity or NaN rather than an exception. MinutesToString then
            ' fails converting it with CInt and returns "0:00", so a zero distance yields "0:00".
            fMinutes = fMinutes / fDistance
            Return MinutesToString(fMinutes)

        Catch ex As Exception
            Return "0:00"
        End Try
    End Function

    Public Function GetMPH(ByVal sTime As String, ByVal fDistance As Double) As String
        'returns MPH for the time and distance passed in
        'sTime is in H:M:S format
        Dim fHours As Double
        Try
            fHours = GetMinutes(sTime) / 60
            ' Zero hours, from an empty or unparsable time, returns "0" instead of dividing by
            ' zero. For example, "1:30:00" over 12 gives 12 / 1.5 = "8.00".
            If fHours = 0 Then
                Return "0"
            Else
                Return Format(fDistance / fHours, "###0.00")
            End If
        Catch ex As Exception
            Return "0"
        End Try
    End Function

    Public Function GetMinutes(ByVal sTime As String) As Double
        'Converts the time string into the number of minutes
        Dim iLoc1, iLoc2, iLoc3 As Integer
        Dim sHH, sMM, sSS As String
        Dim dblSeconds, dblMinutes, dblHours As Double
        Try
            sHH = ""
            sMM = ""
            sSS = ""
            sSS = ""
            ' The string is reversed so that the first colon found is the last one in the
            ' original, which makes the rightmost field always seconds. For example, "5:30" gives
            ' 5.5, "1:02:03" gives 62.05, and "45" alone is read as 45 seconds, giving 0.75.
            ' Fields left of the hours are ignored.
            sTime = StrReverse(sTime)

            iLoc1 = InStr(1, sTime, ":")
            If iLoc1 > 0 Then
                sSS = Left(sTime, iLoc1 - 1)
                sSS = StrReverse(sSS)

                sTime = Right(sTime, Len(sTime) - iLoc1)
                iLoc2 = InStr(1, sTime, ":")
                If iLoc2 > 0 Then
                    sMM = Left(sTime, iLoc2 - 1)
                    sMM = StrReverse(sMM)

                    sTime = Right(sTime, Len(sTime) - iLoc2)
                    iLoc3 = InStr(1, sTime, ":")
                    If iLoc3 > 0 Then
                        sHH = Left(sTime, iLoc3 - 1)
                        sHH = StrReverse(sHH)
                    Else
                        sHH = sTime
                        sHH = StrReverse(sHH)
                    End If
                Else
                    sMM = sTime
                    sMM = StrReverse(sMM)
                End If
            Else
                sSS = sTime
                sSS = StrReverse(sSS)
            End If

            If sSS <> "" Then
                dblSeconds = CDbl(sSS)
            Else
                dblSeconds = 0
            End If

            If sMM <> "" Then
                dblMinutes = CDbl(sMM)
            Else
                dblMinutes = 0
            End If

            If sHH <> "" Then
                dblHours = CDbl(sHH)
            Else
                dblHours = 0
            End If

            dblSeconds = dblSeconds / 60
            dblHours = dblHours * 60
            Return (dblHours + dblMinutes + dblSeconds)

        Catch ex As Exception
            ' Text that is not numeric, in any field, makes the whole result 0 instead of an
            ' error.
            Return 0
        End Try
    End Function

    Public Function GetTimeForPace(ByVal sPace As String, ByVal sDistance As String) As String
        'sPace as MM:SS form and sDistance is in miles. Function returns time for pace at distance in
        'HH:MM:SS format
        Dim sMM, sSS, sHH, sRetVal As String
        Dim dblDistance, dblMinutes As Double
        Dim fMinutesAndSeconds As Double
        Dim iTotalSeconds, iMinutes, iHours, iSeconds As Integer

        Try
            sMM = ""
            sSS = ""
            sHH = ""
            sRetVal = ""

            ' ParseTime fills hours, minutes and seconds in that order, so here sMM receives the
            ' hours, sSS the minutes and sHH the seconds. An hours part in the pace is never read,
            ' and sSS and sHH are reused below for the output minutes and seconds.
            ParseTime(sPace, sMM, sSS, sHH)
            If sSS <> "" Then
                dblMinutes = CDbl(sSS)
            Else
                dblMinutes = 0
            End If
            If sHH <> "" Then
                fMinutesAndSeconds = CDbl(sHH)
            Else
                fMinutesAndSeconds = 0
            End If
            fMinutesAndSeconds = fMinutesAndSeconds / 60
            dblMinutes = dblMinutes + fMinutesAndSeconds

            If sDistance <> "" Then
                dblDistance = CDbl(sDistance)
            Else
                dblDistance = 0
            End If
            ' Total minutes for the distance. For example, a pace of "8:30" over "10" gives 8.5 *
            ' 10 = 85 minutes, which is returned as "1:25:00". Seconds are cut off with Int, not
            ' rounded.
            fMinutesAndSeconds = dblMinutes * dblDistance
            iMinutes = CInt(Int(fMinutesAndSeconds))
            fMinutesAndSeconds = fMinutesAndSeconds - iMinutes
            fMinutesAndSeconds = fMinutesAndSeconds * 60
            iSeconds = CInt(Int(fMinutesAndSeconds))

            iHours = iMinutes \ 60
            If iSeconds < 10 Then
                sHH = "0" & CStr(iSeconds)
            Else
                sHH = CStr(iSeconds)
            End If
            iMinutes = iMinutes Mod 60
            If iHours <> 0 Then
                If iMinutes < 10 Then
                    sSS = "0" & CStr(iMinutes)
                Else
                    sSS = CStr(iMinutes)
                End If
                sRetVal = CStr(iHours) & ":" & sSS & ":" & sHH
            Else
                sRetVal = CStr(iMinutes) & ":" & sHH
            End If
            Return sRetVal

        Catch ex As Exception
            Return "0"
        End Try
    End Function

    Public Function GetTimeForMPH(ByVal sMPH As String, ByVal sDistance As String) As String
        'sMPH is in miles per hour and sDistance is in miles. Function returns time at that speed for the distance in
        'HH:MM:SS format
        Dim dblDistance As Double
        Dim dblTime As Double
        Dim dblMPH As Double

        Try

            ' And, not AndAlso, so both TryParse calls always run. Both must succeed, otherwise
            ' the time is 0 and the result is "0:00". A speed of 0 gives Infinity, which
            ' MinutesToString also turns into "0:00". For example, 6 mph over 3 miles gives 30
            ' minutes, which is "30:00".
            If Double.TryParse(sMPH, dblMPH) And Double.TryParse(sDistance, dblDistance) Then
                dblTime = dblDistance / dblMPH * 60
            Else
                dblTime = 0
            End If

            Return MinutesToString(dblTime)

        Catch ex As Exception
            Throw New Exception("clsUtilityLib.GetTimeForMPH->" & ex.Message, ex)
        End Try
    End Function

    Public Sub ParseTime(ByVal sTime As String, ByRef sHours As String, _
      ByRef sMinutes As String, ByRef sSeconds As String)
        'fills out the sHours, sMinutes and sSeconds by parsing the sTime
        'Time format may be MM:SS or HH:MM:SS and assumes this time is not
        'in reverse. (It doesn't come from InputBox)
        Dim iLoc As Integer
        Dim sTemp As String

        Try
            sHours = ""
            sMinutes = ""
            sSeconds = ""

            ' Reversed for the same reason as in GetMinutes: the rightmost field is always
            ' seconds. For example, "12:34" gives minutes "12", seconds "34" and hours "".
            sTime = StrReverse(sTime)
            iLoc = InStr(1, sTime, ":")
            If iLoc > 0 Then
                'the key character was found
                sSeconds = Microsoft.VisualBasic.Left(sTime, iLoc - 1)
                sSeconds = StrReverse(sSeconds)

                sTemp = Microsoft.VisualBasic.Right(sTime, Len(sTime) - iLoc)
                iLoc = InStr(1, sTemp, ":")
                If iLoc > 0 Then
                    'the key character was found
                    sMinutes = Microsoft.VisualBasic.Left(sTemp, iLoc - 1)
                    sMinutes = StrReverse(sMinutes)

                    sTemp = Microsoft.VisualBasic.Right(sTime, Len(sTemp) - iLoc)
                    iLoc = InStr(1, sTemp, ":")
                    If iLoc > 0 Then
                        'the key character was found
                        sHours = Microsoft.VisualBasic.Left(sTemp, iLoc - 1)
                        sHours = StrReverse(sHours)
                    Else
                        'not found
                        sHours = sTemp
                        sHours = StrReverse(sHours)
                    End If

                Else
                    'not found
                    sMinutes = sTemp
                    sMinutes = StrReverse(sMinutes)
                End If

            Else
                'not found
                sSeconds = sTime
                sSeconds = StrReverse(sSeconds)
            End If

        Catch ex As Exception
            Throw New Exception("clsUtilityLib.ParseTime->" & ex.Message, ex)
        End Try
    End Sub


    Public Sub FillComboBox(ByRef cbComboBox As ComboBox, ByRef dsDataToAdd As DataSet, _
            ByRef hashResults As Hashtable, ByVal sFieldName As String, ByVal sFieldID As String)
        'Somethings you want a name displayed in the combo box, but then when it is
        'selected, you will want to find something else about it. For example in a storage
        'site, you want a subLocation to be selected, but then you want to get the
        'number of rows in that sub-location. A hash table is set up with the sFieldName
        'being the key and the sFieldID being the item. The hash table is then returned
        'so the value can be used wherever it is needed.

        Dim iRows As Integer
        Dim sName As String

        Try
            ' ByRef, so the caller gets a new table each time. Any earlier table passed in is
            ' replaced, not added to.
            hashResults = New Hashtable
            cbComboBox.Items.Clear()

            ' Only the first table of the DataSet is read. It must exist, or the exception is
            ' wrapped and rethrown.
            If dsDataToAdd.Tables(0).Rows.Count > 0 Then
                'rows were returned
                For iRows = 0 To dsDataToAdd.Tables(0).Rows.Count - 1

                    sName = Me.DsStrField(dsDataToAdd.Tables(0), iRows, sFieldName, False, "")
                    'add sFieldName to combo box
                    cbComboBox.Items.Add(sName)
                    'add both values to searchable hash table
                    If Not hashResults.ContainsKey(sName) Then
                        hashResults.Add(sName, _
                            Me.DsStrField(dsDataToAdd.Tables(0), iRows, sFieldID))
                    End If
                Next
            Else
                'no results
            End If

            Exit Sub

        Catch ex As Exception
            Throw New Exception("clsUtilityLib.FillComboBox->" & ex.Message, ex)

        End Try
    End Sub

    Public Sub FillListBox(ByRef lstListBox As ListBox, ByRef dsDataToAdd As DataSet, _
            ByRef hashResults As Hashtable, ByVal sFieldName As String, ByVal sFieldID As String)
        Dim iRows As Integer
        Dim sName As String

        Try
            hashResults = New Hashtable
            lstListBox.Items.Clear()

            If dsDataToAdd.Tables(0).Rows.Count > 0 Then
                'rows were returned
                For iRows = 0 To dsDataToAdd.Tables(0).Rows.Count - 1

                    sName = Me.DsStrField(dsDataToAdd.Tables(0), iRows, sFieldName, False, "")
                    'add sFieldName to list box
                    lstListBox.Items.Add(sName)
                    'add both values to searchable hash table
                    If Not hashResults.ContainsKey(sName) Then
                        hashResults.Add(sName, _
                            Me.DsStrField(dsDataToAdd.Tables(0), iRows, sFieldID))
                    End If
                Next
            Else
                'no results
            End If

            Exit Sub

        Catch ex As Exception
            Throw New Exception("clsUtilityLib.FillListBox->" & ex.Message, ex)
        End Try
    End Sub

    Public Sub MoveRowUpInDataGridView(ByRef dgvDataGrid As DataGridView)
        'From stack overflow
        Dim row As DataGridViewRow
        Dim i As Integer

        Try

            'Start at 1 to check for the first item in the list
            'if the row count = 1, then moving it up won't do anything
            'In a for loop, i is incremented by 1 once you return to the for statement

            For i = 1 To dgvDataGrid.Rows.Count - 1
                If dgvDataGrid.Rows(i).Selected Then
                    'remove from where it's at and then move it one up
                    row = dgvDataGrid.Rows(i)
                    ' Rows.Insert throws when the grid is data-bound, so this works on unbound
                    ' rows only.
                    dgvDataGrid.Rows.RemoveAt(i)
                    dgvDataGrid.Rows.Insert(i - 1, row)
                    ' Mono leaves the row that slid into the old place selected as well.
                    dgvDataGrid.ClearSelection()
                    dgvDataGrid.Rows(i - 1).Selected = True
                    Exit For
                End If
            Next

        Catch ex As Exception
            Throw New Exception("clsUtilityLib.MoveRowUpInDataGridView->" & ex.Message, ex)
        End Try
    End Sub

    Public Sub MoveRowDownInDataGridView(ByRef dgvDataGrid As DataGridView)
        'Found on StackOverflow

        Dim row As DataGridViewRow
        Dim i, iNew As Integer

        Try

            'Start at 0 and stop before the last item in the list
            'if the row count = 1, then moving it down won't do anything
            'In a for loop, i is incremented by 1 once you return to the for statement
            iNew = -1
            ' Stops at Count - 2, so the last row is never moved down. Only the first selected row
            ' is moved, and it is reselected below.
            For i = 0 To dgvDataGrid.Rows.Count - 2
                If dgvDataGrid.Rows(i).Selected Then
                    'remove from where it's at and then move it one down
                    row = dgvDataGrid.Rows(i)
                    dgvDataGrid.Rows.RemoveAt(i)
                    dgvDataGrid.Rows.Insert(i + 1, row)
                    iNew = i + 1
                    Exit For
                End If
            Next

            'select the new row
            If iNew > -1 Then
                dgvDataGrid.ClearSelection()
                dgvDataGrid.Rows(iNew).Selected = True
            End If

        Catch ex As Exception
            Throw New Exception("clsUtilityLib.MoveRowDownInDataGridView->" & ex.Message, ex)
        End Try
    End Sub

    Public Sub SelectTextInTextBox(ByRef txtTextBox As TextBox)
        Try
            txtTextBox.SelectionStart = 0
            txtTextBox.SelectionLength = txtTextBox.Text.Length

        Catch ex As Exception
            ' Errors are ignored here, and the selection is simply left as it was.
            ex = Nothing
        End Try
    End Sub

    Public Function GetMonthName(ByVal iMonthNum As Integer) As String
        'Returns the month name based on the month number
        Try

            Select Case iMonthNum
                Case 1
                    Return "January"
                Case 2
                    Return "February"
                Case 3
                    Return "March"
                Case 4
                    Return "April"
                Case 5
                    Return "May"
                Case 6
                    Return "June"
                Case 7
                    Return "July"
                Case 8
                    Return "August"
                Case 9
                    Return "September"
                Case 10
                    Return "October"
                Case 11
                    Return "November"
                Case 12
                    Return "December"
                ' Any number outside 1 to 12 gives "January".
                Case Else
                    Return "January"
            End Select


        Catch ex As Exception
            Throw New Exception("clsUtilityLib.GetMonthName->" & ex.Message, ex)
        End Try
    End Function

    Public Function GetMonthNum(ByVal sMonthName As String) As Integer
        'Returns the the number of the month based on the name
        Try

            Select Case sMonthName
                Case "January", "Jan"
                    Return 1
                Case "February", "Feb"
                    Return 2
                Case "March", "Mar"
                    Return 3
                Case "April", "Apr"
                    Return 4
                Case "May"
                    Return 5
                Case "June", "Jun"
                    Return 6
                Case "July", "Jul"
                    Return 7
                Case "August", "Aug"
                    Return 8
                Case "September", "Sep"
                    Return 9
                Case "October", "Oct"
                    Return 10
                Case "November", "Nov"
                    Return 11
                Case "December", "Dec"
                    Return 12
                ' Any unmatched name returns 1, so a result of 1 does not prove that January
                ' matched.
                Case Else
                    Return 1
            End Select


        Catch ex As Exception
            Throw New Exception("clsUtilityLib.GetMonthName->" & ex.Message, ex)
        End Try
    End Function

    Public Function VerifyNumber(ByVal sNumber As String) As Double
        'created when sqauare brackets were allowed in formulas
        '[ ] were stripped out of the formula and this function was used to verify the
        'value left in the [ ] could actually be converted to a number.
        Dim [char] As Char
        Dim sValue As String
        Dim dblNo As Double
        Dim iCount As Integer

        Try
            sValue = ""
            'see if it is in the correct format
            If sNumber <> "" Then
                ' When the whole string is not a number, only digits and "." are kept. For
                ' example, "[12.5]" gives 12.5, "abc" gives 0 and "[-3]" gives 3. More than one
                ' "." makes CDbl fail, and the error is rethrown.
                Select Case Double.TryParse(sNumber, dblNo)
                    Case False
                        For Each [char] In sNumber
                            Select Case Int32.TryParse([char], iCount) Or [char] = "."
                                'did it convert? if yes, build the sValue
                                Case True
                                    sValue = sValue & [char]
                            End Select
                        Next
                        'see if sValue = ""
                        Select Case sValue
                            Case ""
                                'sValue remained empty
                                sValue = "0"
                            Case Else
                                'do nothing
                        End Select
                    Case True
                        sValue = sNumber
                End Select
            Else
                sValue = "0"
            End If

            Return CDbl(sValue)

        Catch ex As Exception
            Throw New Exception("clsUtilityLib.VerifyNumber->" & ex.Message, ex)
        End Try
    End Function

    Public Function ComputeKilograms(ByVal sPounds As String) As String
        'Note, the dblPoundsToKilogramsInconversion value must match the value in clsClubWeights.vb
        Try
            Dim iPounds As Double
            Dim iKilograms As Double
            'based on google, 2.2046 pounds = 1 kilogram, 1 pound = 0.45359230049147 kilogram
            Const dblPoundsTokgconversion As Double = 2.2
            Const dblkgToPoundsconversion As Double = 1 / dblPoundsTokgconversion

            iPounds = CDbl(sPounds)
            iKilograms = iPounds / dblPoundsTokgconversion
            Return Format(iKilograms, "###0.0")

        Catch ex As Exception
            Return "0"
        End Try
    End Function

    Public Function ComputePounds(ByVal sKilograms As String) As String
        Try
            Dim iKilograms As Double
            Dim iPounds As Double
            'based on google, 2.2046 pounds = 1 kilogram, 1 pound = 0.45359230049147 kilogram
            Const dblPoundsTokgconversion As Double = 2.2
            Const dblkgToPoundsconversion As Double = 1 / dblPoundsTokgconversion

            iKilograms = CDbl(sKilograms)
            ' For example, 50 kg * 2.2 = 110, shown as "110.0". Text that is not numeric returns
            ' "0".
            iPounds = iKilograms * dblPoundsTokgconversion
            Return Format(iPounds, "###0.0")

        Catch ex As Exception
            Return "0"
        End Try
    End Function

End Class
