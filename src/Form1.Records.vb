' Shows scale measurement records on the form and takes new ones in from the serial link. Received
' text is written to a scratch file, parsed by csvRead into string arrays, checked against the
' configured scale type and passed to a per-type routine that appends to csvRecords. setDataList
' then adds grid rows, and setDatilDat fills the detail labels from one record. Both display
' routines map display fields to CSV column numbers through jagged tables indexed by
' ControlTable.tScale, so each table must match that scale type's column layout. chkBupFile
' separately builds a timestamped backup file path.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "測定データの表示"

    ''' <summary>
    ''' Fills the detail labels from record id of csvRec, where each record is a String array of CSV
    ''' fields. nDat(tScale) lists column numbers in label order. For example, with tScale = 2,
    ''' isLength gets column 8 and isOrgAge gets column 25. The first twelve labels are outside any
    ''' Try, so a record too short for them throws to the caller.
    ''' </summary>
    Private Sub setDatilDat(ByRef csvRec As ArrayList, ByVal id As Integer)

        ' tScale selects both the column table and the Select Case branch below, so it must be
        ' within 0 to 7. Row 8 is read only by the tScale = 1 block.
        Dim i As Integer = ControlTable.tScale
        Dim nDat(8)() As Integer
        nDat(0) = New Integer() {8, 10, 11, 12, 14, 17, 21, 20, 23, 16, 25, 24, 33, 34, 36, 39, 40, 42, _
                                 45, 46, 48, 51, 52, 54, 57, 58, 60}
        nDat(1) = New Integer() {8, 10, 11, 12, 14, 17, 21, 20, 23, 16, 25, 24, 33, 34, 36, 39, 40, 42, _
                                 45, 46, 48, 51, 52, 54, 57, 58, 60}
        nDat(2) = New Integer() {8, 10, 11, 12, 14, 17, 19, 18, 21, 16, 23, 22, 25}
        nDat(3) = New Integer() {7, 10, 11, 12, 14, 17, 20, 19, 22, 16, 24, 23, 26}
        nDat(8) = New Integer() {8, 10, 11, 29, 12, 14, 17, 25, 20, 31, 32, 5, _
                                 33, 34, 36, 39, 40, 42, 45, 46, 48, 51, 52, 54, 57, 58, 60, _
                                 28, 3}
        nDat(5) = New Integer() {7, 9, 10, 11, 13, 16, 18, 17, 20, 15, 22, 21}
        nDat(4) = New Integer() {8, 10, 11, 12, 14, 17, 20, 19, 24, 16, 26, 25, _
                                 31, 30, 35, 36, 38, 41, 42, 44, 47, 48, 50, 53, 54, 56, 59, 60, 62}
        nDat(6) = New Integer() {7, 9, 10, 11, 13, 16, 19, 18, 21, 15, 23, 22}

        nDat(7) = New Integer() {7, 9, 10, 11, 13, 16, 19, 18, 21, 15, 23, 22, 20}

        isLength.Text = csvRec(id)(nDat(i)(0))
        isWeight.Text = csvRec(id)(nDat(i)(1))
        isBodyFat.Text = csvRec(id)(nDat(i)(2))
        isFat.Text = csvRec(id)(nDat(i)(3))
        isMass.Text = csvRec(id)(nDat(i)(4))
        isBdWat.Text = csvRec(id)(nDat(i)(5))
        isRegWet.Text = csvRec(id)(nDat(i)(6))
        isBMI.Text = csvRec(id)(nDat(i)(7))
        isOrgFat.Text = csvRec(id)(nDat(i)(8))
        isInfBone.Text = csvRec(id)(nDat(i)(9))
        isMetabo.Text = csvRec(id)(nDat(i)(10))
        isKyaku.Text = csvRec(id)(nDat(i)(11))

        ' This second set of labels is filled only for scale type 1 when compSName accepts the
        ' record's first field. Entries 11, 27 and 28 of nDat(8), which are columns 5, 28 and 3,
        ' go to calcMatWkDy rather than to labels.
        If ControlTable.tScale = 1 Then
            If compSName(csvRecords(id)(0), ControlTable.tScale) Then
                Dim mt = 8

                m_Length.Text = csvRec(id)(nDat(mt)(0))
                m_Weit.Text = csvRec(id)(nDat(mt)(1))
                m_FatR.Text = csvRec(id)(nDat(mt)(2))
                m_AdWet.Text = csvRec(id)(nDat(mt)(3))
                m_Fat.Text = csvRec(id)(nDat(mt)(4))
                m_Mas.Text = csvRec(id)(nDat(mt)(5))
                m_BdWat.Text = csvRec(id)(nDat(mt)(6))
                m_Metabo.Text = csvRec(id)(nDat(mt)(7))
                m_BMI.Text = csvRec(id)(nDat(mt)(8))
                m_BfBMI.Text = csvRec(id)(nDat(mt)(9))
                m_WatR.Text = csvRec(id)(nDat(mt)(10))
                calcMatWkDy(csvRec(id)(nDat(mt)(11)), csvRec(id)(nDat(mt)(27)), csvRec(id)(nDat(mt)(28)))
                ' In mode 2 the group box title shows WeekNumber and mDay, read after calcMatWkDy
                ' has run.
                If ControlTable.Mode = 2 Then GB_DT_B.Text = "測定結果詳細 (" & WeekNumber & "週 " & mDay & "日)"
            End If
        End If

        ' Each scale type shows its own extra fields from table entry 12 onward. Types 5 and 6
        ' have none, and their tables hold only twelve entries.
        Select Case i

            Case 0, 1
                ' If any segment column is missing, every segment label is blanked, including
                ' those already set in this pass, so no mix of old and new values is left.
                Try

                    FatRateRightLegLabel.Text = csvRec(id)(nDat(i)(12))
                    FatMassRightLegLabel.Text = csvRec(id)(nDat(i)(13))
                    MuscleRightLegLabel.Text = csvRec(id)(nDat(i)(14))
                    FatRateLeftLegLabel.Text = csvRec(id)(nDat(i)(15))
                    FatMassLeftLegLabel.Text = csvRec(id)(nDat(i)(16))
                    MuscleLeftLegLabel.Text = csvRec(id)(nDat(i)(17))
                    FatRateRightArmLabel.Text = csvRec(id)(nDat(i)(18))
                    FatMassRightArmLabel.Text = csvRec(id)(nDat(i)(19))
                    MuscleRightArmLabel.Text = csvRec(id)(nDat(i)(20))
                    FatRateLeftArmLabel.Text = csvRec(id)(nDat(i)(21))
                    FatMassLeftArmLabel.Text = csvRec(id)(nDat(i)(22))
                    MuscleLeftArmLabel.Text = csvRec(id)(nDat(i)(23))
                    FatRateTrunkLabel.Text = csvRec(id)(nDat(i)(24))
                    FatMassTrunkLabel.Text = csvRec(id)(nDat(i)(25))
                    MuscleTrunkLabel.Text = csvRec(id)(nDat(i)(26))

                Catch ex As Exception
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
                End Try
            Case 2, 3
                isOrgAge.Text = csvRec(id)(nDat(i)(12))

            Case 4
                ' A failure here blanks only the segment labels. isGoalFat and isAthIdx keep
                ' whatever was assigned before the failure.
                Try

                    isGoalFat.Text = csvRec(id)(nDat(i)(12))
                    ' A goal-fat value of 0 is shown blank. Val reads an empty or non-numeric
                    ' value as 0, so it is blank too and the labels below are still filled.
                    If Val(csvRec(id)(nDat(i)(12))) = 0 Then
                        isGoalFat.Text = ""
                    End If
                    isAthIdx.Text = csvRec(id)(nDat(i)(13))
                    FatRateRightLegLabel.Text = csvRec(id)(nDat(i)(14))
                    FatMassRightLegLabel.Text = csvRec(id)(nDat(i)(15))
                    MuscleRightLegLabel.Text = csvRec(id)(nDat(i)(16))
                    FatRateLeftLegLabel.Text = csvRec(id)(nDat(i)(17))
                    FatMassLeftLegLabel.Text = csvRec(id)(nDat(i)(18))
                    MuscleLeftLegLabel.Text = csvRec(id)(nDat(i)(19))
                    FatRateRightArmLabel.Text = csvRec(id)(nDat(i)(20))
                    FatMassRightArmLabel.Text = csvRec(id)(nDat(i)(21))
                    MuscleRightArmLabel.Text = csvRec(id)(nDat(i)(22))
                    FatRateLeftArmLabel.Text = csvRec(id)(nDat(i)(23))
                    FatMassLeftArmLabel.Text = csvRec(id)(nDat(i)(24))
                    MuscleLeftArmLabel.Text = csvRec(id)(nDat(i)(25))
                    FatRateTrunkLabel.Text = csvRec(id)(nDat(i)(26))
                    FatMassTrunkLabel.Text = csvRec(id)(nDat(i)(27))
                    MuscleTrunkLabel.Text = csvRec(id)(nDat(i)(28))

                Catch ex As Exception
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
                End Try

            Case 7
                isOverWt.Text = csvRec(id)(nDat(i)(12))

        End Select

    End Sub


    ''' <summary>
    ''' Appends one 13-cell grid row for each record from fromIdx to the end of csvRec, so passing
    ''' Count - 1 adds only the newest record. The table row chosen by tScale gives the 14 source
    ''' columns. Cells 1 and 2 both come from two columns joined by a space, for example columns 3
    ''' and 4 for tScale 0.
    ''' </summary>
    Private Sub setDataList(ByRef csvRec As ArrayList, ByVal fromIdx As Integer)
        Dim i As Integer
        Dim bDat As Boolean
        Dim ctr As Integer = ControlTable.tScale

        Dim nDat(7)() As Integer
        nDat(0) = New Integer() {1, 3, 4, 5, 6, 7, 8, 10, 11, 12, 14, 16, 17, 25}
        nDat(1) = New Integer() {1, 3, 4, 5, 6, 7, 8, 10, 11, 12, 14, 16, 17, 25}
        nDat(2) = New Integer() {2, 3, 4, 5, 6, 7, 8, 10, 11, 12, 14, 16, 17, 23}
        nDat(3) = New Integer() {1, 2, 3, 4, 5, 6, 7, 10, 11, 12, 14, 16, 17, 24}
        nDat(4) = New Integer() {1, 3, 4, 5, 6, 7, 8, 10, 11, 12, 14, 16, 17, 26}
        nDat(5) = New Integer() {1, 2, 3, 4, 5, 6, 7, 9, 10, 11, 13, 15, 16, 22}
        nDat(6) = New Integer() {1, 2, 3, 4, 5, 6, 7, 9, 10, 11, 13, 15, 16, 23}
        nDat(7) = New Integer() {1, 2, 3, 4, 5, 6, 7, 9, 10, 11, 13, 15, 16, 23}

        For i = fromIdx To csvRec.Count - 1
            Dim val(12) As String

            val(0) = csvRec(i)(nDat(ctr)(0))
            val(1) = csvRec(i)(nDat(ctr)(1)) & " " & csvRec(i)(nDat(ctr)(2))
            bDat = False
            ' Only codes "0", "2", "3", "4" and "5" get a short label. Code "1" and any other
            ' value leave the cell blank through bDat.
            Select Case csvRec(i)(nDat(ctr)(3))
                Case "0"
                    val(2) = "ス"
                    bDat = True
                Case "2"
                    val(2) = "ア"
                    bDat = True
                Case "3"
                    val(2) = "マ"
                    bDat = True
                Case "4"
                    val(2) = "産"
                    bDat = True
                Case "5"
                    val(2) = "自動"
                    bDat = True
            End Select
            If Not bDat Then val(2) = ""

            ' Only "1" and "2" are mapped. Anything else leaves the cell blank instead of keeping
            ' the raw code.
            If csvRec(i)(nDat(ctr)(4)) = "1" Then
                val(3) = "男"
            ElseIf csvRec(i)(nDat(ctr)(4)) = "2" Then
                val(3) = "女"
            Else
                val(3) = ""
            End If

            val(4) = csvRec(i)(nDat(ctr)(5))
            val(5) = csvRec(i)(nDat(ctr)(6))
            val(6) = csvRec(i)(nDat(ctr)(7))
            val(7) = csvRec(i)(nDat(ctr)(8))
            val(8) = csvRec(i)(nDat(ctr)(9))
            val(9) = csvRec(i)(nDat(ctr)(10))
            val(10) = csvRec(i)(nDat(ctr)(11))
            val(11) = csvRec(i)(nDat(ctr)(12))

            val(12) = csvRec(i)(nDat(ctr)(13))

            DtListView.Rows.Add(val)

        Next

        DtListView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        DtListView.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DtListView.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        DtListView.AllowUserToDeleteRows = False

        DtListView.AllowUserToOrderColumns = False

        ' With sorting and column reordering disabled, grid row order matches record order.
        ' rcvData2Arr relies on this when it uses ControlTable.cntDsp as both a grid row index and
        ' a record index.
        For Each c As DataGridViewColumn In DtListView.Columns
            c.SortMode = DataGridViewColumnSortMode.NotSortable

        Next


    End Sub


#End Region


#Region "シリアル受信処理"
    ''' <summary>
    ''' Parses the whole file before anything is added, so a malformed line makes ReadFields throw
    ''' and csvRec is left unchanged; the file is closed either way. stPos skips leading lines such
    ''' as a header.
    ''' </summary>
    Private Sub csvRead(ByVal csvFileName As String, ByRef csvRec As ArrayList, ByVal stPos As Integer)
        Dim all As New ArrayList
        Dim idx As Integer
        Dim rec() As String
        Dim parser As Microsoft.VisualBasic.FileIO.TextFieldParser
        ' SerialEncoding is shared with rcvData2Arr, which writes the scratch file in the same
        ' encoding before calling here.
        parser = New Microsoft.VisualBasic.FileIO.TextFieldParser(csvFileName, SerialEncoding)

        parser.TextFieldType = FileIO.FieldType.Delimited
        parser.Delimiters = New String() {","}
        ' Quoted fields may contain commas. Each field has surrounding spaces trimmed, and each
        ' stored element is a String array indexed by column number.
        parser.HasFieldsEnclosedInQuotes = True
        parser.TrimWhiteSpace = True


        Try
            While Not parser.EndOfData
                rec = parser.ReadFields()
                all.Add(rec)
            End While
        Finally
            parser.Close()
        End Try

        ' If stPos is at or past the line count, nothing is added.
        For idx = stPos To all.Count - 1
            csvRec.Add(all(idx))
        Next

    End Sub

    ''' <summary>
    ''' Returns a full backup path named from the current time to the second followed by the scale
    ''' name. For example, typ 2 at 09:05:07 gives a name beginning with the fourteen timestamp
    ''' digits and ending with tSclName(2) and ".csv". Types 0 and 4 take their name from resources
    ''' instead.
    ''' </summary>
    Private Function chkBupFile(ByVal typ As Short) As String
        Dim strFile As String
        Dim nw As DateTime = DateTime.Now
        Dim nm As String

        nm = tSclName(typ)
        If typ = 0 Then
            nm = My.Resources.sName_0
        ElseIf typ = 4 Then
            nm = My.Resources.sName_4
        End If
        ' The directory is joined by plain concatenation, so strBupDir must end with a separator
        ' for the file to land inside it.
        strFile = nw.ToString("yyyyMMddHHmmss") & nm & ".csv"


        '　バックアップパス
        Dim strBupDir As String
        strBupDir = My.Settings.BupDir
        If strBupDir = "" Then
            strBupDir = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & My.Resources.BackUpFolder
        End If

        FB_Dia.SelectedPath = strBupDir

        ' The folder dialog opens only when the backup directory did not exist, after that
        ' directory has been created. A chosen folder gets a trailing backslash. The result is
        ' stored in My.Settings.BupDir, so later calls skip the dialog.
        If Not My.Computer.FileSystem.DirectoryExists(strBupDir) Then
            My.Computer.FileSystem.CreateDirectory(strBupDir)
            If FB_Dia.ShowDialog = Windows.Forms.DialogResult.OK Then
                strBupDir = FB_Dia.SelectedPath & "\"
                Debug.Print(strBupDir & " : Setting Back Up Folder ! ")
            Else
                If Not My.Computer.FileSystem.DirectoryExists(strBupDir) Then
                    My.Computer.FileSystem.CreateDirectory(strBupDir)
                End If
            End If
            My.Settings.BupDir = strBupDir

        End If

        strFile = strBupDir & strFile
        Debug.Print("Backup File : " & strFile)
        ' On a name clash, the name of a fresh temp file is used instead, extension included. The
        ' temp file is deleted at once, so only its name is kept.
        If My.Computer.FileSystem.FileExists(strFile) Then
            Dim tmpFile As String = My.Computer.FileSystem.GetTempFileName
            My.Computer.FileSystem.DeleteFile(tmpFile)
            strFile = strBupDir & System.IO.Path.GetFileName(tmpFile)
            Debug.Print("File exists <- " & strFile)

        End If

        Return strFile
    End Function

    ''' <summary>
    ''' Returns the element right after the first element equal to stHed, or "******" when none
    ''' matches. A match in the last position reads past the end of the array and throws.
    ''' </summary>
    Private Function getPrm(ByVal strAr() As String, ByVal stHed As String) As String
        Dim val As String = "******"
        Dim idx As Integer
        For idx = 0 To strAr.Length - 1
            If stHed = strAr(idx) Then
                val = strAr(idx + 1)
                Exit For

            End If
        Next
        Return val
    End Function


    ''' <summary>
    ''' Turns the buffered serial text into a new record and shows it. Returns False, leaving
    ''' csvRecords unchanged, when the reported model does not match the configured scale type.
    ''' </summary>
    Private Function rcvData2Arr() As Boolean

        Dim csvRecords1 As New ArrayList
        ' GetRandomFileName returns only a name, so the scratch file is created in the current
        ' directory. Writing in append mode with SerialEncoding lets csvRead read it back
        ' unchanged.
        Dim tmpFile As String = Path.GetRandomFileName
        Dim scName As String = ""

        My.Computer.FileSystem.WriteAllText(tmpFile, recieveText, True, SerialEncoding)
        csvRead(tmpFile, csvRecords1, 0)
        ' The model is the field that follows "MO" in the first parsed line. If it is absent, the
        ' "******" value goes to compSName.
        scName = getPrm(csvRecords1(0), "MO")

        If Not compSName(scName, ControlTable.tScale) Then
            Dim msg As String

            msg = "現在接続機種設定されている「" & tSclName(ControlTable.tScale) & "」ではなく、[" & scName & "]と接続しているため、データを取り込めません。"

            MessageBox.Show(msg, "接続機種エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            My.Computer.FileSystem.DeleteFile(tmpFile)
            Return False

        End If

        ' Each scale type has its own parser that appends to csvRecords. Types 0 and 1 share one
        ' parser.
        Select Case ControlTable.tScale
            Case 0, 1
                recDatAna190(csvRecords, csvRecords1)
            Case 2
                recDatAna320(csvRecords, csvRecords1)
            Case 3
                recDatAna250(csvRecords, csvRecords1)
            Case 4
                recDatAna980(csvRecords, csvRecords1)
            Case 5
                recDatAna217(csvRecords, csvRecords1)
            Case 6
                recDatAna430(csvRecords, csvRecords1)
            Case 7
                recDatAna270(csvRecords, csvRecords1)
        End Select

        My.Computer.FileSystem.DeleteFile(tmpFile)

        ' Only the newly appended record is added to the grid. The old selection is cleared before
        ' cntDsp moves to the new last index.
        setDataList(csvRecords, csvRecords.Count - 1)

        DtListView.Rows(ControlTable.cntDsp).Selected = False

        ControlTable.cntDsp = csvRecords.Count - 1

        ReDspCtl(csvRecords.Count - 1, csvRecords.Count)
        putTempFile(csvRecords(csvRecords.Count - 1))

        ControlTable.fModify = True
        ' UInt64.Parse throws if ID_No is empty or not a number. An ID of 0 is left as it is.
        Dim nm As ULong
        nm = UInt64.Parse(ID_No.Text)
        If nm <> 0 Then
            nm = nm + 1 'ID次位
            If ControlTable.tScale = 4 Or ControlTable.tScale = 5 Or ControlTable.tScale = 6 Or ControlTable.tScale = 7 Then
                ' Scale types 4 to 7 allow IDs up to 16 digits and the others up to 10. For
                ' example, 9999999999 + 1 on type 0 exceeds the limit and wraps to 1.
                If nm > 9999999999999999 Then
                    nm = 1
                End If
            Else
                If nm > 9999999999 Then
                    nm = 1
                End If
            End If
            ' The new ID is written back as plain digits, passed through retrimID, and saved to
            ' settings so the next session continues from it.
            ID_No.Text = Format(nm, "")
            retrimID()
            My.Settings.ID_number = ID_No.Text
        End If

        Return True
    End Function

#End Region

End Class
