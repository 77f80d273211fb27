Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Methods(Subroutine)"

#Region "Process Measured Data  / File I/O"

    '---------------------------------------------------------------------------------------
    ' Function to transport measured data to extended file to be used by Data Transport
    '
    '   Args        : String Array - Data to be transported
    '   Returns     : None
    '   Extended    : None
    '---------------------------------------------------------------------------------------
    Private Sub putTempFile(ByVal stData As String())
        Dim idx As Integer
        Dim oData As String = ""

        ' The header goes out only on the first write after TflOut is cleared. procSelectScale
        ' clears it together with a new TflNam, so each backup file starts with its own scale's
        ' header. Append is False here, so an existing file at TflNam is replaced.
        If (ControlTable.TflOut = False) Then
            ' no headding on first line
            oData = fHeader(ControlTable.tScale) & vbCrLf
            My.Computer.FileSystem.WriteAllText(ControlTable.TflNam, oData, False, SerialEncoding)
            ControlTable.TflOut = True
        End If

        oData = ""
        ' After this loop idx equals stData.Length - 1, the last index. For example {"a","b","c"}
        ' becomes "a,b,c" plus CRLF. stData needs at least one element.
        For idx = 0 To stData.Length - 2
            ' Variable data is seperated with ","
            oData = oData & stData(idx) & ","
        Next
        ' Last data is not seperated
        oData = oData & stData(idx) & vbCrLf
        My.Computer.FileSystem.WriteAllText(ControlTable.TflNam, oData, True, SerialEncoding)

    End Sub
#End Region

#End Region

#Region "PROCESS MEASURED DATA(SUBROUTINE)"

    '---------------------------------------------------------------------------------------
    ' Process Data Analyze Mode, it's called from rcvData2Arr()
    '
    '   Args        : ByRef String Array - CSV Data to save measured result
    '                 ByRef String Array - Raw Data from Serial communication
    '   Returns     : None
    '   Extended    : ControlTable.flDatAna
    '---------------------------------------------------------------------------------------
    Private Sub recDatAna320(ByRef csvRec As ArrayList, ByRef tmpRec As ArrayList)
        Dim i, j, k As Integer
        ' Indices 0 to 30: Commands320 can hold at most 31 data tags plus the end marker.
        Dim wrData(30) As String   ' for CSV Data
        '
        ' Clear wrData Array
        '
        For idx = 0 To 30
            wrData(idx) = ""
        Next

        '---------------------------------------------------------------------------------------
        ' Check which data of Measured data is for CSV Data.
        ' Column structure has changed 2013/04/23
        '--------+------+------+------+------+------+--------+------+------+--------------------
        ' col.no |   0  |   1  |   2  |   3  |   4  |   5    |   6  | ....
        ' val    |"Da.part"|"CtlCod"|"Length"|"Weight"|"BodyFat"|"Fat" |    |
        '--------+------+------+------+------+------+--------+------+------+--------------------
        For i = 0 To tmpRec.Count - 1
            Dim sArr As String() = tmpRec(i)
            For j = 0 To Commands320.Length - 1
                For k = 0 To sArr.Length - 1
                    If Commands320(j) = sArr(k) Then
                        Debug.Print("320:Header : " & Commands320(j) & " data : " & sArr(k) & " cnt = " & CStr(k))
                        ' The last entry of Commands320 is the end marker. Finding it ends analyze
                        ' mode and clears the receive buffer, and no value is stored for it. Exit
                        ' For leaves only the k loop; j is already at its last value, so the row
                        ' is still added below.
                        If j = Commands320.Length - 1 Then
                            Debug.Print("CS Found ! : " & sArr(k))
                            ControlTable.flDatAna = False
                            recieveText = ""
                            Exit For
                        End If
                        ' The value stored is the token right after the matched tag, so every tag
                        ' must be followed by its value in sArr. Column j is the tag's position in
                        ' Commands320, so reordering Commands320 reorders the CSV columns.
                        wrData(j) = tmpRec(i)(k + 1)
                        Exit For
                    End If
                Next
            Next
            ' wrData is created once before the row loop. A field found in an earlier row stays
            ' unless a later row carries the same tag; each row adds a copy of wrData as it stands.
            csvRec.Add(wrData.Clone())
        Next

    End Sub

    '---------------------------------------------------------------------------------------
    ' Process Data Analyze Mode, it's called from rcvData2Arr()
    '
    '   Args        : ByRef String Array - CSV Data to save measured result
    '                 ByRef String Array - Raw Data from Serial communication
    '   Returns     : None
    '   Extended    : ControlTable.flDatAna
    '---------------------------------------------------------------------------------------
    Private Sub recDatAna190(ByRef csvRec As ArrayList, ByRef tmpRec As ArrayList)
        Dim i, j, k As Integer
        ' Indices 0 to 110: Commands190 can hold at most 111 data tags plus the end marker.
        Dim wrData(110) As String   ' for CSV Data
        '
        ' Clear wrData Array (output data + work area)
        '
        For idx = 0 To 110
            wrData(idx) = ""
        Next

        '---------------------------------------------------------------------------------------
        ' Check which data of Measured data is for CSV Data.
        '--------+------+------+------+------+------+--------+------+------+--------------------
        ' col.no |   0  |   1  |   2  |   3  |   4  |   5    |   6  | ....
        ' val    |"Da.part"|"CtlCod"|"Length"|"Weight"|"BodyFat"|"Fat" |    |
        '--------+------+------+------+------+------+--------+------+------+--------------------
        For i = 0 To tmpRec.Count - 1
            Dim sArr As String() = tmpRec(i)
            For j = 0 To Commands190.Length - 1
                For k = 0 To sArr.Length - 1
                    If Commands190(j) = sArr(k) Then
                        Debug.Print("1[89]0:Header : " & Commands190(j) & " data : " & sArr(k) & " cnt = " & CStr(k))
                        If j = Commands190.Length - 1 Then
                            Debug.Print("CS Found ! : " & sArr(k))
                            ControlTable.flDatAna = False
                            recieveText = ""
                            Exit For
                        End If
                        ' As in recDatAna320, the value follows its tag, the column is the tag's
                        ' index in Commands190, and the last entry is the end marker, which is
                        ' never stored.
                        wrData(j) = tmpRec(i)(k + 1)
                        Exit For
                    End If
                Next
            Next
            csvRec.Add(wrData.Clone())
        Next

    End Sub

    '---------------------------------------------------------------------------------------
    ' Process Data Analyze Mode, it's called from rcvData2Arr()
    '
    '   Args        : ByRef String Array - CSV Data to save measured result
    '                 ByRef String Array - Raw Data from Serial communication
    '   Returns     : None
    '   Extended    : ControlTable.flDatAna
    '---------------------------------------------------------------------------------------
    Private Sub recDatAna980(ByRef csvRec As ArrayList, ByRef tmpRec As ArrayList)
        Dim i, j, k As Integer
        ' Indices 0 to 150: Commands980 can hold at most 151 data tags plus the end marker.
        Dim wrData(150) As String   ' for CSV Data
        '
        ' Clear wrData Array
        '
        For idx = 0 To 150
            wrData(idx) = ""
        Next

        '-----------------------------------------------------------------------------------------------
        ' Check which data of Measured data is for CSV Data.
        ' 2013/04/14
        '           UHx    UHy    LHx    LHy                                        UHx    UHy ...
        ' col.no |   0  |   1  |   2  |   3  |   4  |   5  |   6  |   7  |   8  |   9  |   10 | ....
        ' val    | "da" |"Length"|"BodyFt"|"WaterR"|"Fat" |"Musle"|"Aweig"|     "DT"      |"UArmF"....
        '-----------------------------------------------------------------------------------------------
        For i = 0 To tmpRec.Count - 1
            Dim sArr As String() = tmpRec(i)
            For j = 0 To Commands980.Length - 1
                For k = 0 To sArr.Length - 1
                    If Commands980(j) = sArr(k) Then
                        Debug.Print("[79]80:Header : " & Commands980(j) & " data : " & sArr(k) & " cnt = " & CStr(k))
                        If j = Commands980.Length - 1 Then
                            Debug.Print("CS Found ! : " & sArr(k))
                            ControlTable.flDatAna = False
                            recieveText = ""
                            Exit For
                        End If
                        wrData(j) = tmpRec(i)(k + 1)
                        Exit For
                    Else
                        ' Data "DT"は測定部位
                        If (Commands980(j) = "DT") Then
                            Debug.Print("DT? : " & Commands980(j))
                            If (ControlTable.Mode = 0) Then
                                ' Analyze Mode
                                If (sArr(k) = "Da") Then
                                    Debug.Print("Da? : " & sArr(k) & "i=" & CStr(i) & "j=" & CStr(j) & "k=" & CStr(k))
                                    wrData(j) = tmpRec(i)(k + 1)
                                    Exit For
                                End If
                            End If
                        End If
                    End If
                Next
            Next
            csvRec.Add(wrData.Clone())
        Next

    End Sub

    '---------------------------------------------------------------------------------------
    ' Process Data Analyze Mode, it's called from rcvData2Arr()
    '
    '   Args        : ByRef String Array - CSV Data to save measured result
    '                 ByRef String Array - Raw Data from Serial communication
    '   Returns     : None
    '   Extended    : ControlTable.flDatAna
    '---------------------------------------------------------------------------------------
    Private Sub recDatAna250(ByRef csvRec As ArrayList, ByRef tmpRec As ArrayList)
        Dim i, j, k As Integer
        ' Indices 0 to 31: Commands250 can hold at most 32 data tags plus the end marker.
        Dim wrData(31) As String   ' for CSV Data
        '
        ' Clear wrData Array
        '
        For idx = 0 To 31
            wrData(idx) = ""
        Next

        '----------------------------------------------------------------------------------------------------
        ' Check which data of Measured data is for CSV Data.
        '--------+------+------+------+------+------+------+------+------+------+------+------+--------------+
        ' col.no |   0  |      |   2  |   3  |   4  |   5  |   6  |   7  |   8  |   9  |  10  |      |      |
        ' val    | "Da" |"Header"|"Length"|"Weight"|"BFat"|"Img"|"HipW"|"BstW"| "Gwat"|"Resist"|"Wrist"|"CtlCode"|
        '--------+------+------+------+------+------+------+------+------+------+------+------+------+--------------+
        For i = 0 To tmpRec.Count - 1
            Dim sArr As String() = tmpRec(i)
            For j = 0 To Commands250.Length - 1
                For k = 0 To sArr.Length - 1
                    If Commands250(j) = sArr(k) Then
                        Debug.Print("250:Header : " & Commands250(j) & " data : " & sArr(k) & " cnt = " & CStr(k))
                        If j = Commands250.Length - 1 Then
                            Debug.Print("CS Found ! : " & sArr(k))
                            ControlTable.flDatAna = False
                            recieveText = ""
                            Exit For
                        End If
                        wrData(j) = tmpRec(i)(k + 1)
                        Exit For
                    End If
                Next
            Next
            csvRec.Add(wrData.Clone())
        Next

    End Sub

    '---------------------------------------------------------------------------------------
    ' Process Data Analyze Mode, it's called from rcvData2Arr()
    '
    '   Args        : ByRef String Array - CSV Data to save measured result
    '                 ByRef String Array - Raw Data from Serial communication
    '   Returns     : None
    '   Extended    : ControlTable.flDatAna
    '---------------------------------------------------------------------------------------
    Private Sub recDatAna217(ByRef csvRec As ArrayList, ByRef tmpRec As ArrayList)
        Dim i, j, k As Integer
        ' Indices 0 to 35: Commands217 can hold at most 36 data tags plus the end marker.
        Dim wrData(35) As String   ' for CSV Data
        '
        ' Clear wrData Array
        '
        For idx = 0 To 35
            wrData(idx) = ""
        Next

        '-----------------------------------------------------------------------------------------------
        ' Check which data of Measured data is for CSV Data.
        ' [Column structure]
        '            UHx    UHy    LHx    LHy    LHy      RHx    RHy    RHy
        ' col.no |   0  |   1  |   2  |   3  |   4  |   5  |   6  |   7  |
        ' val    | "da" |"Length"|"Weight"|"BodyFt"|"WaterR"|"Fat" |"Muscle"|\r\n
        '-----------------------------------------------------------------------------------------------
        For i = 0 To tmpRec.Count - 1
            Dim sArr As String() = tmpRec(i)
            For j = 0 To Commands217.Length - 1
                For k = 0 To sArr.Length - 1
                    If Commands217(j) = sArr(k) Then
                        Debug.Print("217:Header : " & Commands217(j) & " data : " & sArr(k) & " cnt = " & CStr(k))
                        If j = Commands217.Length - 1 Then
                            Debug.Print("CS Found ! : " & sArr(k))
                            ControlTable.flDatAna = False
                            recieveText = ""
                            Exit For
                        End If
                        wrData(j) = tmpRec(i)(k + 1)
                        Exit For
                    End If
                Next
            Next
            csvRec.Add(wrData.Clone())
        Next

    End Sub

    '---------------------------------------------------------------------------------------
    ' Process Data Analyze Mode, it's called from rcvData2Arr()
    '
    '   Args        : ByRef String Array - CSV Data to save measured result
    '                 ByRef String Array - Raw Data from Serial communication
    '   Returns     : None
    '   Extended    : ControlTable.flDatAna
    '---------------------------------------------------------------------------------------
    Private Sub recDatAna430(ByRef csvRec As ArrayList, ByRef tmpRec As ArrayList)
        '
        ' Filtered CSV Data
        '
        Dim i, j, k As Integer
        ' Indices 0 to 40: Commands430 can hold at most 41 data tags plus the end marker.
        Dim wrData(40) As String ' for CSV Data
        '
        ' Clear wrData Array
        '
        For idx = 0 To 40
            wrData(idx) = ""
        Next
        '-----------------------------------------------------------------------------------------------
        ' Check which data of Measured data is for CSV Data
        ' [Column structure]
        '          UHx    UHy    LHx    LHy    LHy      RHx    RHy    RHy
        ' col.no | 0  |  1   |  2   |  3   |  4   |  5   |  6   |  7   |
        ' val    | "da" |"Fat" |{空白}|{空白}|{空白}|"CtlCod"|\r\n
        '-----------------------------------------------------------------------------------------------
        For i = 0 To tmpRec.Count - 1
            Dim sArr As String() = tmpRec(i)
            For j = 0 To Commands430.Length - 1
                For k = 0 To sArr.Length - 1
                    If Commands430(j) = sArr(k) Then
                        Debug.Print("430:Header : " & Commands430(j) & " data : " & sArr(k) & " cnt = " & CStr(k))
                        If j = Commands430.Length - 1 Then
                            Debug.Print("CS Found ! : " & sArr(k))
                            ControlTable.flDatAna = False
                            recieveText = ""
                            Exit For
                        End If
                        wrData(j) = tmpRec(i)(k + 1)
                        Exit For
                    End If
                Next
            Next
            csvRec.Add(wrData.Clone())
        Next
    End Sub

    '---------------------------------------------------------------------------------------
    ' Process Data Analyze Mode, it's called from rcvData2Arr()
    '
    '   Args        : ByRef String Array - CSV Data to save measured result
    '                 ByRef String Array - Raw Data from Serial communication
    '   Returns     : None
    '   Extended    : ControlTable.flDatAna
    '---------------------------------------------------------------------------------------
    Private Sub recDatAna270(ByRef csvRec As ArrayList, ByRef tmpRec As ArrayList)
        Dim i, j, k As Integer
        ' Indices 0 to 35: Commands270 can hold at most 36 data tags plus the end marker.
        Dim wrData(35) As String   ' for CSV Data
        '
        ' Clear wrData Array
        '
        For idx = 0 To 35
            wrData(idx) = ""
        Next

        '-----------------------------------------------------------------------------------------------
        ' Check which data of Measured data is for CSV Data.
        ' [Column structure]
        '            UHx    UHy    LHx    LHy    LHy      RHx    RHy    RHy
        ' col.no |   0  |   1  |   2  |   3  |   4  |   5  |   6  |   7  |
        ' val    | "da" |"Length"|"Weight"|"BodyFt"|"WaterR"|"Fat" |"Muscle"|"BoneW"|\r\n
        '-----------------------------------------------------------------------------------------------
        For i = 0 To tmpRec.Count - 1
            Dim sArr As String() = tmpRec(i)
            For j = 0 To Commands270.Length - 1
                For k = 0 To sArr.Length - 1
                    If Commands270(j) = sArr(k) Then
                        Debug.Print("270:Header : " & Commands270(j) & " data : " & sArr(k) & " cnt = " & CStr(k))
                        If j = Commands270.Length - 1 Then
                            Debug.Print("CS Found ! : " & sArr(k))
                            ControlTable.flDatAna = False
                            recieveText = ""
                            Exit For
                        End If
                        wrData(j) = tmpRec(i)(k + 1)
                        Exit For
                    End If
                Next
            Next
            csvRec.Add(wrData.Clone())
        Next

    End Sub

#End Region

#Region "FILE OPERATION(SUBROUTINE)"

    '---------------------------------------------------------------------------------------
    ' Subroutine to read one line measured raw data from Serial
    '   Args        : Write File Name / StringArray
    '   Returns     : Record Data / StringArray
    '   Extended    : modeDTread
    '---------------------------------------------------------------------------------------
    Private Sub saveGetData(ByVal fName As String, ByRef datArr As ArrayList)
        ' local variables
        Dim idx, jdx As Integer
        Dim oData As String = ""

        ' An empty list returns before the header is written, so an existing file at fName is left
        ' as it was.
        If (datArr.Count = 0) Then
            Exit Sub
        End If
        '
        ' output headder rec. to RAW Data file
        '
        oData = fHeader(ControlTable.tScale) & vbCrLf
        ' Append is False, so the file is rebuilt from datArr on every call.
        My.Computer.FileSystem.WriteAllText(fName, oData, False, SerialEncoding)
        ' proc for ret. str. array
        For idx = 0 To datArr.Count - 1
            ' get data to output array
            Dim sArr As String() = datArr(idx)
            oData = ""
            ' gen. str. from array
            For jdx = 0 To sArr.Length - 2
                oData = oData & sArr(jdx) & ","
            Next
            oData = oData & sArr(jdx) & vbCrLf
            My.Computer.FileSystem.WriteAllText(fName, oData, True, SerialEncoding)
        Next

    End Sub

#End Region

#Region "CHANGE MODE RELATED PROCESSES"

    '---------------------------------------------------------------------------------------
    ' Subroutine to update Measured Information of current Scale
    '   Args        : Measured Information (StringArray)
    '   Returns     : None
    '   Extended    : None
    '---------------------------------------------------------------------------------------
    Private Sub updMesInf(ByVal stData() As String)
        ' tScale picks the ArIx row, so it must be 0 to 7. stData must reach the largest position
        ' in that row.
        Dim idx As Integer = ControlTable.tScale
        ' declare element index no for every measuring scale
        ' DC-320 added 2011/06/17
        ' MC-190 changed 2015/07/27
        Dim ArIx(7)() As Integer

        ' Each row lists stData positions in a fixed order: ID, weight, height, sex, age and body
        ' type. Scale-specific extras follow and are read in the Select below. For MC-190 these
        ' are the date (6), the two values used for Bf_Mater (7 and 8) and Emb_Weit (9).
        ArIx(0) = {1, 9, 8, 6, 7, 5}
        ' MC-190
        ArIx(1) = {1, 9, 8, 6, 7, 5, 28, 29, 10, 30}
        ArIx(2) = {2, 9, 8, 6, 7, 5, 1}
        ArIx(3) = {1, 9, 7, 5, 6, 4, 8}
        ArIx(4) = {1, 9, 8, 6, 7, 5, 31}
        ' DC-217
        ArIx(5) = {1, 8, 7, 5, 6, 4}
        ArIx(6) = {1, 8, 7, 5, 6, 4, 26}
        ArIx(7) = {1, 8, 7, 5, 6, 4}

        ' ID No
        ID_No.Mask = "9999999999999999"
        ' The 16-digit mask set just before this accepts the longest ID. retrimID then pads the ID
        ' and sets the mask for the current scale.
        ID_No.Text = stData(ArIx(idx)(0))
        retrimID()

        ' Weight
        Dim ipVal As Decimal = Val(stData(ArIx(idx)(1)))
        ' Values are clamped because assigning a NumericUpDown Value outside Minimum..Maximum
        ' throws. Val gives 0 for an empty or non-numeric field before clamping.
        If ipVal < Cloth_Wei.Minimum Then
            Cloth_Wei.Value = Cloth_Wei.Minimum
        ElseIf ipVal > Cloth_Wei.Maximum Then
            Cloth_Wei.Value = Cloth_Wei.Maximum
        Else
            Cloth_Wei.Value = ipVal
        End If

        ' Height(Length)
        ipVal = Val(stData(ArIx(idx)(2)))
        If ipVal < Length.Minimum Then
            Length.Value = Length.Minimum
        ElseIf ipVal > Length.Maximum Then
            Length.Value = Length.Maximum
        Else
            Length.Value = ipVal
        End If
        Debug.Print("測定者Length = " & stData(ArIx(idx)(2)))

        ' Sex
        If Val(stData(ArIx(idx)(3))) - 1 = 0 Then    'm
            ' Code 1 selects index 0 and code 2 selects index 1. Any other code, including an
            ' empty one, clears the selection.
            selSex.SelectedIndex = 0
        ElseIf Val(stData(ArIx(idx)(3))) - 1 = 1 Then    'f
            selSex.SelectedIndex = 1
        Else
            selSex.SelectedIndex = -1
        End If
        ' Age
        ipVal = Val(stData(ArIx(idx)(4)))
        If ipVal < Age.Minimum Then
            Age.Value = Age.Minimum
        ElseIf ipVal > Age.Maximum Then
            Age.Value = Age.Maximum
        Else
            Age.Value = ipVal
        End If

        ' Body type codes differ by scale. Only MC-190 in Mode 2 uses 4 and 3, and only tScale 4
        ' maps 5 to index 2. Unknown codes clear the selection.
        If idx = 1 And ControlTable.Mode = 2 Then
            ' Body Type for MC-190
            If stData(ArIx(idx)(5)) = "4" Then
                ' Pregnant
                Body_type.SelectedIndex = 1
            ElseIf stData(ArIx(idx)(5)) = "3" Then
                ' Normal
                Body_type.SelectedIndex = 0
            Else
                Body_type.SelectedIndex = -1
            End If
        Else
            ' Body Type for other scales but MC-190
            If ControlTable.tScale = 4 Then
                If stData(ArIx(idx)(5)) = "5" Then
                    ' Athletes
                    Body_type.SelectedIndex = 2
                ElseIf stData(ArIx(idx)(5)) = "2" Then
                    ' Sports
                    Body_type.SelectedIndex = 1
                ElseIf stData(ArIx(idx)(5)) = "0" Then
                    ' Normal
                    Body_type.SelectedIndex = 0
                Else
                    Body_type.SelectedIndex = -1
                End If
            Else
                If stData(ArIx(idx)(5)) = "2" Then
                    ' Sports
                    Body_type.SelectedIndex = 1
                ElseIf stData(ArIx(idx)(5)) = "0" Then
                    ' Normal
                    Body_type.SelectedIndex = 0
                Else
                    Body_type.SelectedIndex = -1
                End If
            End If
        End If
        ' Extra fields are read only for MC-190 in Mode 2, for the DC-250 waist and for the tScale
        ' 4 goal fat. Other scales have none.
        Select Case idx
            Case 1
                ' for MC-190
                If ControlTable.Mode = 2 Then
                    Label43.Text = "出産予定日"
                    ' An empty date field shows today. Otherwise the month is read from characters
                    ' 0-1 and the day from 3-4, so the field needs at least five characters; e.g.
                    ' "07/15" gives month 7, day 15.
                    If (stData(ArIx(idx)(6)) = "") Then
                        Birthday.Value = Date.Now
                    Else
                        Dim yyyy As Integer = Now.Year
                        Dim mm As Integer = Val(stData(ArIx(idx)(6)).Substring(0, 2))
                        Dim dd As Integer = Val(stData(ArIx(idx)(6)).Substring(3, 2))
                        ' With body type 4 the date must not lie ahead of today. DateDiff is
                        ' negative when this year's month/day is still to come, so the year is
                        ' moved back one and the label changes to 出産日.
                        If (stData(ArIx(idx)(5)) = "4") Then
                            ' Due Date is proceeded Next Year
                            If (DateDiff(DateInterval.Day, DateSerial(yyyy, mm, dd), Date.Now) < 0) Then
                                yyyy = yyyy - 1
                            End If
                            Label43.Text = "出産日"
                        End If
                        Birthday.Value = New Date(yyyy, mm, dd)
                    End If
                    ' Bf_Mater
                    ipVal = Val(stData(ArIx(idx)(8))) - Val(stData(ArIx(idx)(7)))
                    ' Bf_Mater is field 10 minus field 29, e.g. 60.5 - 55.0 = 5.5, clamped like
                    ' the other values.
                    If ipVal < Bf_Mater.Minimum Then
                        Bf_Mater.Value = Bf_Mater.Minimum
                    ElseIf ipVal > Bf_Mater.Maximum Then
                        Bf_Mater.Value = Bf_Mater.Maximum
                    Else
                        Bf_Mater.Value = ipVal
                    End If

                    ' Emb_Weit comes from position 30 of stData.
                    ipVal = Val(stData(ArIx(idx)(9)))
                    If ipVal < Emb_Weit.Minimum Then
                        Emb_Weit.Value = Emb_Weit.Minimum
                    ElseIf ipVal > Emb_Weit.Maximum Then
                        Emb_Weit.Value = Emb_Weit.Maximum
                    Else
                        Emb_Weit.Value = ipVal
                    End If
                End If
            Case 3
                ' Waist for DC-250
                ipVal = Val(stData(ArIx(idx)(6)))
                If ipVal < West.Minimum Then
                    West.Value = West.Minimum
                ElseIf ipVal > West.Maximum Then
                    West.Value = West.Maximum
                Else
                    West.Value = ipVal
                End If

            Case 4
                ' Goal of Fat For MC980
                ipVal = Val(stData(ArIx(idx)(6)))
                If ipVal < GoalFat.Minimum Then
                    GoalFat.Value = GoalFat.Minimum
                ElseIf ipVal > GoalFat.Maximum Then
                    GoalFat.Value = GoalFat.Maximum
                Else
                    GoalFat.Value = ipVal
                End If
        End Select

    End Sub

    '---------------------------------------------------------------------------------------
    ' Subroutine to process switching Connection Scale
    '   Args        : Selected Scale Type index(Integer)
    '   Returns     : None
    '   Extended    : None
    '---------------------------------------------------------------------------------------
    Private Sub procSelectScale(sca As Integer)
        ControlTable.tScale = sca
        Colon.Visible = False
        Status_Box.Visible = False
        ' The rest runs only when the scale differs from the saved one, so picking the current
        ' scale again keeps the port and the backup file. tScale is set first so that the calls
        ' below see the new scale.
        If (ControlTable.tScale <> My.Settings.tScale) Then
            My.Settings.tScale = ControlTable.tScale
            ' 1. set connected Scale 
            setConnectedScale(ControlTable.tScale)

            ' 2. re-display Scale Name
            redispScaleName(ControlTable.tScale)
            ' 3. re-init bckUp Data
            retrimID()
            ' This runs after setConnectedScale, which may have moved Mode to 1, so the probe
            ' command sent matches the adjusted mode.
            checkConnect()
            ' Clearing TflOut makes the next putTempFile write the header into the new file from
            ' chkBupFile.
            ControlTable.TflOut = False
            ControlTable.TflNam = chkBupFile(ControlTable.tScale)
        End If
    End Sub
    '---------------------------------------------------------------------------------------
    ' Subroutine to re-display Connection Scale Name
    '   Args        : index value of Connection Scale
    '   Returns     : None
    '   Extended    : None
    '---------------------------------------------------------------------------------------
    Private Sub redispScaleName(sca As Integer)

        Dim sBuf As String = ""
        '-------------------------------------------------------------------------
        ' Display Scale Name
        '-------------------------------------------------------------------------

        sBuf = My.Resources.sTiTle & " " & tSclName(sca) & " " & tMesmd(ControlTable.Mode)
        ' The data file name is appended only when one is set, giving title, scale name, mode
        ' name, " - " and DflNam.
        If ControlTable.DflNam <> "" Then
            sBuf = sBuf & " - " & ControlTable.DflNam
        End If
        ' Display Setting Name
        Me.Text = sBuf
        ' Display to middle of Bt. Dwld
        Scale_Name.Text = tSclName(sca)

    End Sub
    '---------------------------------------------------------------------------------------
    ' Subroutine to trim ID No by Scale Type
    '   Args        : None
    '   Returns     : None
    '   Extended    : Mode, tScale
    '---------------------------------------------------------------------------------------
    Private Sub retrimID()
        Dim iBuf As String

        ' vbNarrow turns full-width digits into half-width ones, which ULong.Parse and the digit
        ' mask accept.
        Dim tVal As String = StrConv(ID_No.Text, vbNarrow, 0)
        ' Scales 4 to 7 use 16-digit IDs; all others use 10 digits.
        If ((ControlTable.tScale = 4) Or (ControlTable.tScale = 5) Or (ControlTable.tScale = 6) Or (ControlTable.tScale = 7)) Then
            ' Left-pad with zeros and keep the last 16 characters, e.g. "123" becomes
            ' "0000000000000123". A longer ID keeps only its last 16 characters.
            iBuf = "0000000000000000" & Trim(tVal)
            iBuf = iBuf.Substring(iBuf.Length - 16)
            ID_No.Location = New Point(86, 13)
            ID_No.Size = New Size(140, 22)
            ID_No.Mask = "9999999999999999"
        Else
            ' Empty input becomes all zeros so ULong.Parse has a number. A value above ten digits
            ' is reset to zeros rather than cut.
            If tVal = "" Then
                tVal = "0000000000"
            End If
            Dim dVal As ULong = ULong.Parse(tVal)
            If dVal > 9999999999 Then
                tVal = "0000000000"
            End If

            ' For example "4567" becomes "0000004567".
            iBuf = "0000000000" & Trim(tVal)
            iBuf = iBuf.Substring(iBuf.Length - 10)
            ID_No.Location = New Point(111, 13)
            ID_No.Size = New Size(115, 22)
            ID_No.Mask = "9999999999"
        End If
        ID_No.Text = iBuf
    End Sub

#End Region

#Region "SERIAL COMMUNICATION (SUBROUTINE)"

    '---------------------------------------------------------------------------------------
    ' Short Serial connection Check
    '   Args        : None
    '   Returns     : None
    '   Extended    : None
    '---------------------------------------------------------------------------------------
    Private Sub checkConnect()
        ClosePort()
        Thread.Sleep(50)
        OpenPort()
        ' Each mode has its own probe command, and modes 1 and 3 share "M1". Any other Mode value
        ' reopens the port but sends nothing.
        Select Case ControlTable.Mode
            Case 0
                ' Check Connection
                ForceSendCmd(cmdNPCmd)
            Case 1, 3
                ' Check Connection
                ForceSendCmd(cmdPCmd)
            Case 2
                ' Check Connection
                ForceSendCmd(cmdMTmd)
        End Select
    End Sub

#End Region

#Region "UI CONTROL"

    '---------------------------------------------------------------------------------------
    ' Set Connection Scale tame and Change Display related to each scale
    '   Args        : Identifier of Connection Scale(Integer)
    '             tScale   name
    '             0        |MC-180
    '             1        |MC-190
    '             2        |DC-320
    '             3        |DC-250
    '             4        |MC-780
    '             5        |DC-217
    '             6        |DC-430
    '             7        |DC-270
    '   Returns     : None
    '   Extended    : Form1(UI Control Panel),
    '---------------------------------------------------------------------------------------
    Private Sub setConnectedScale(ByVal typ As Integer)

        ' Reset Connected Scale Menu
        MC180190ToolStripMenuItem.Checked = False
        MC190ToolStripMenuItem.Checked = False
        DC320ToolStripMenuItem.Checked = False
        DC250ToolStripMenuItem.Checked = False
        MC780980ToolStripMenuItem.Checked = False
        DC217ToolStripMenuItem.Checked = False
        DC430ToolStripMenuItem.Checked = False
        DC270ToolStripMenuItem.Checked = False

        ' Everything is reset to the baseline here, so each case below lists only what differs.
        ' Tbl_Panel is not part of the baseline, and every case sets it.
        PCLengthMode.Enabled = False
        PCLengthMode.Visible = False
        PCMaternityMenuItem.Enabled = False
        PCMaternityMenuItem.Visible = False
        PrintBox.Visible = False
        Pnl_250.Visible = False
        Label23.Visible = True      ' Rank
        isOrgAge.Visible = True
        Label36.Visible = True      ' Org.Age
        Pnl_980.Visible = False
        Label48.Visible = False     ' Goal of Fat
        isGoalFat.Visible = False
        Label1.Visible = False      ' Body Face Ratio
        Label73.Visible = False     ' Muscle Ex. Idx
        isAthIdx.Visible = False
        Label72.Visible = False     ' Muscle Ex. Idx
        ' Remove does nothing when the item is absent, and only case 4 adds it back. The list
        ' therefore holds this item at most once, and only for MC-780/980.
        Body_type.Items.Remove("自動判定")
        Label74.Visible = False     ' Ideal Weight
        isOverWt.Visible = False
        Label75.Visible = False     ' Ideal Weight

        Select Case typ
            Case 0      ' MC-180
                MC180190ToolStripMenuItem.Checked = True
                Tbl_Panel.Visible = True
                Label23.Visible = False      ' Rank
                isOrgAge.Visible = False
                Label36.Visible = False      ' Org.Age

            Case 1      ' MC-190
                MC190ToolStripMenuItem.Checked = True
                PCMaternityMenuItem.Enabled = True
                PCMaternityMenuItem.Visible = True
                Tbl_Panel.Visible = True
                Label23.Visible = False      ' Rank
                isOrgAge.Visible = False
                Label36.Visible = False      ' Org.Age

            Case 2      ' DC-320
                DC320ToolStripMenuItem.Checked = True
                Tbl_Panel.Visible = False
                PrintBox.Visible = True
            Case 3      ' DC-250
                DC250ToolStripMenuItem.Checked = True
                Pnl_250.Visible = True
                Tbl_Panel.Visible = False
                PCLengthMode.Enabled = True
                PCLengthMode.Visible = True
                ' The saved waist setting is applied again each time DC-250 is selected.
                If (My.Settings.West) Then
                    ' West ON
                    WestOn.Checked = True
                    setWestEnt(True)
                Else
                    ' West OFF
                    WestOff.Checked = True
                    setWestEnt(False)
                End If
            Case 4      ' MC-780/980
                MC780980ToolStripMenuItem.Checked = True
                Tbl_Panel.Visible = True
                Label23.Visible = False      ' Rank
                isOrgAge.Visible = False
                Label36.Visible = False      ' Org.Age
                Pnl_980.Visible = True
                Label48.Visible = True      ' Goal of Fat
                isGoalFat.Visible = True
                Label1.Visible = True       ' Body Face Ratio
                Label72.Visible = True      ' Muscle Ex. Idx
                isAthIdx.Visible = True
                Label73.Visible = True      ' Muscle Ex. Idx
                Body_type.Items.Add("自動判定")
            Case 5      ' DC-217
                DC217ToolStripMenuItem.Checked = True
                Tbl_Panel.Visible = False
                Label23.Visible = False      ' Rank
                isOrgAge.Visible = False
                Label36.Visible = False      ' Org.Age
                PCLengthMode.Enabled = True
                PCLengthMode.Visible = True
            Case 6      ' DC-430
                DC430ToolStripMenuItem.Checked = True
                Tbl_Panel.Visible = False
                Label23.Visible = False      ' Rank
                isOrgAge.Visible = False
                Label36.Visible = False      ' Org.Age
                Label48.Visible = False     ' Goal of Fat
                isGoalFat.Visible = False
                Label1.Visible = False      ' Body Face Ratio
            Case 7      ' DC-270
                DC270ToolStripMenuItem.Checked = True
                Tbl_Panel.Visible = False
                Label23.Visible = False      ' Rank
                isOrgAge.Visible = False
                Label36.Visible = False      ' Org.Age
                PCLengthMode.Enabled = True
                PCLengthMode.Visible = True
                Label74.Visible = True     ' 理想体重
                isOverWt.Visible = True
                Label75.Visible = True     ' 適正体重
        End Select
        '----------------------------------------------------------------------------
        ' Set Viable Mode enable i.w. Maternity flag cleared
        '----------------------------------------------------------------------------
        If (typ <> 1) Then
            ' Mode 2 pairs with PCMaternityMenuItem, which only MC-190 enables. For any other
            ' scale the mode falls back to 1, is saved to settings, and the title is redrawn.
            If (ControlTable.Mode = 2) Then
                My.Settings.Mode = 1
                ControlTable.Mode = 1
                setStartMode(ControlTable.Mode)
                redispScaleName(ControlTable.tScale)
            End If
        End If
        '----------------------------------------------------------------------------
        ' Set Viable Mode enable i.w. DC-250 flag cleared
        '----------------------------------------------------------------------------
        If ((typ <> 3) And (typ <> 5) And (typ <> 7)) Then
            ' Mode 3 pairs with PCLengthMode, which only DC-250, DC-217 and DC-270 enable. Other
            ' scales fall back to Mode 1.
            If (ControlTable.Mode = 3) Then
                My.Settings.Mode = 1
                ControlTable.Mode = 1
                setStartMode(ControlTable.Mode)
                redispScaleName(ControlTable.tScale)
            End If
        End If
        '----------------------------------------------------------------------------
    End Sub

    '---------------------------------------------------------------------------------------
    ' compare sName with connected SerialNo
    '   Args        : Device Name as String
    '               : device Type   0 = DChain  180/190
    '                               1 = DChain  180/190
    '                               2 = Nano    320
    '                               3 = Nano    250
    '                               4 = Nano    780
    '                               5 = Nano    217
    '                               6 = Nano    430
    '                               7 = Nano    270
    '   Returns     : None
    '   Extended    : None
    '---------------------------------------------------------------------------------------
    Private Function compSName(sName As String, [type] As Short) As Boolean
        Dim TgtName As String() = {"MC-180", "MC-190", "DC-320", "DC-250", "MC-780", "MC-980", "DC-217", "DC-430", "DC-270"}
        Dim idx As Integer
        Dim rt As Boolean = False

        ' If sName matches no name, idx ends at TgtName.Length, which no case below tests, so the
        ' result is False.
        For idx = 0 To TgtName.Length - 1
            If (sName = TgtName(idx)) Then
                Exit For
            End If
        Next

        ' From type 5 on, type and TgtName index differ by one, because MC-980 takes its own slot.
        ' Types 0 and 1 both accept MC-180 or MC-190, and type 4 accepts MC-780 or MC-980.
        Select Case [type]
            Case 0, 1 ' DChain 180/190
                If (idx = 0) Then rt = True
                If (idx = 1) Then rt = True
            Case 2    'nano
                If (idx = 2) Then rt = True
            Case 3
                If (idx = 3) Then rt = True
            Case 4
                If (idx = 4) Then rt = True
                If (idx = 5) Then rt = True
            Case 5
                If (idx = 6) Then rt = True
            Case 6
                If (idx = 7) Then rt = True
            Case 7
                If (idx = 8) Then rt = True
        End Select
        Return rt
    End Function

    '---------------------------------------------------------------------------------------
    ' Clear all data
    '   Args        : None
    '   Returns     : None
    '   Extended    : None
    '---------------------------------------------------------------------------------------
    Private Sub clearData()
        isLength.Text = ""
        isWeight.Text = ""
        isBodyFat.Text = ""
        isFat.Text = ""
        isMass.Text = ""
        isBdWat.Text = ""

        isRegWet.Text = ""
        isBMI.Text = ""
        isOrgFat.Text = ""
        isInfBone.Text = ""
        isMetabo.Text = ""
        isKyaku.Text = ""


        isGoalFat.Text = ""
        isAthIdx.Text = ""
        Select Case ControlTable.tScale
            Case 0, 1, 4
                ' MC-180, MC-190, MC-780
                FatRateRightLegLabel.Text = ""
                FatMassRightLegLabel.Text = ""
                MuscleRightLegLabel.Text = ""
                FatRateLeftLegLabel.Text = ""
                FatMassLeftLegLabel.Text = ""
                MuscleLeftLegLabel.Text = ""
                FatRateRightArmLabel.Text = ""
                FatMassRightArmLabel.Text = ""
                MuscleRightArmLabel.Text = ""
                FatRateLeftArmLabel.Text = ""
                FatMassLeftArmLabel.Text = ""
                MuscleLeftArmLabel.Text = ""
                FatRateTrunkLabel.Text = ""
                FatMassTrunkLabel.Text = ""
                MuscleTrunkLabel.Text = ""
            Case 2, 3
                isOrgAge.Text = ""
            Case 7
                isOverWt.Text = ""
        End Select

        ' Left Part
        m_Length.Text = ""
        m_Weit.Text = ""
        m_FatR.Text = ""
        m_AdWet.Text = ""
        m_Fat.Text = ""
        m_Mas.Text = ""
        m_BdWat.Text = ""
        m_Metabo.Text = ""
        m_BMI.Text = ""
        m_BfBMI.Text = ""
        m_WatR.Text = ""

    End Sub

    '---------------------------------------------------------------------------------------
    ' Subroutine to End Process 
    '   Args        : (BOOL) psw (=True only terminate process)
    '   Returns     : None
    '   Extended    : ControlTable.printMode, ControlTable.datRecMode, ControlTable.staSca
    '---------------------------------------------------------------------------------------
    Private Sub EndProc(ByVal psw As Boolean)

        ' Cleared whatever psw is.
        ControlTable.datRecMode = False  ' if accidentaly happened, exit Data record Mode
        If (bgWorker1.IsBusy = True) Then
            ' CancelAsync only requests the stop; the worker may still be running when EndProc
            ' returns.
            bgWorker1.CancelAsync()
        End If
        ' The stop command "q" is sent only when not printing and when Mode is not 0.
        If (ControlTable.printMode = False) Then
            ' Stop Mode Change Measure
            If ControlTable.Mode <> 0 Then ForceSendCmd(cmdSTOP)
        End If
        ' With psw True only the stop steps run, and the buttons, menu and status stay as they
        ' are. staSca is reset to -1 in both cases.
        If (psw = False) Then
            Mes_Stop.Enabled = False
            Mes_Start.Enabled = True
            ' Enable Application Menu
            MenuStrip1.Enabled = True
            dspStaMsg(8)    ' 'スタンバイ'
            notStatus(6)
        End If
        ControlTable.staSca = -1
    End Sub

    '---------------------------------------------------------------------------------------
    ' Subroutine to Display Controls when changes selected Index
    '   Args        : Selected Index (Integer), Number of records (Integer)
    '   Returns     : None
    '   Extended    : csvRecords
    '---------------------------------------------------------------------------------------
    Private Sub ReDspCtl(idx As Integer, idMax As Integer)
        Debug.Print("ReDspCtl({0},{1})", idx, idMax)
        ' idx is zero-based and idMax is a count, e.g. idx 0 with 5 records shows "1/5".
        Counter.Text = Format(idx + 1, "###0") & "/" & Format(idMax, "###0")
        DtListView.Rows(idx).Selected = True
        setDatilDat(csvRecords, idx)
        ' csvRecords(idx) must be a String array laid out for the current tScale, since updMesInf
        ' reads it through the ArIx positions.
        updMesInf(csvRecords(idx))
        ' Display less than 2line selected enable Down Button
        Bt_Dwn.Enabled = True
        Bt_Up.Enabled = True
        ' Down is off at the first record and Up is off at the last; with a single record both are
        ' off.
        If (idx = 0) Then
            Bt_Dwn.Enabled = False
        End If
        If (idx = (idMax - 1)) Then
            Bt_Up.Enabled = False
        End If
    End Sub

#End Region

End Class
