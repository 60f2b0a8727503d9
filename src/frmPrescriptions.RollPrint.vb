Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspVarSetup.clsVarSetup

Partial Public Class frmPrescriptions
    Inherits UserControl
    Implements IHCheop
    Implements IByEntrySettingsObserver


    Public Sub RollPrintReady()
        ' Printing requires aPrint to be exactly "1". Any other value shows the message and leaves
        ' before any query runs or anything is printed.
        If _currentUser.aPrint <> "1" Then
            Msg(_currentUser.Name & "님은 `인쇄`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        ' RollJy is filled from index 1 up. ReDim RollJy(0) leaves slot 0 at its default, and
        ' RollJyKsu always equals the highest filled index.
        Dim RollJy As RollJy()

        Dim RollJyKsu As Integer = 0
        Dim RolPrtGB As String
        Dim JyExists As Boolean = False

        ReDim RollJy(0)

        Dim I As Integer

        Dim StrStr As String


        Dim JyDt As Data.DataTable

        ' Character 21 of RollprtSet picks the output routine. Only "1" to "6" are kept; a blank
        ' or any other character falls back to "1", which later reaches RollPrintDirect.
        RolPrtGB = Mid(modCommon.WSREC.RollprtSet, 21, 1)
        ' DBStr (DBNAME plus the Saup) is used for the jc and jy tables here. GetIlyunDup and
        ' GetDocNameMeonheo query WSREC.DBDir instead.
        Dim DBStr = DBNAME & CurrentRecord.Saup

        Select Case Trim(RolPrtGB)
            Case "1", "2", "3", "4", "5", "6"
            Case Else
                RolPrtGB = "1"
        End Select



        ' When character 19 is "Y", each row from frmSkCodes.skSpreadToType that has a non-empty
        ' skCode becomes an hCode "00" entry. Its Myung is the code followed by the name.
        If Mid(modCommon.WSREC.RollprtSet, 19, 1) = "Y" Then '/*병록번호/상병명 Y*/
            Dim skRecords() As jsRecord = Nothing
            frmSkCodes.skSpreadToType(skRecords)

            ' The loop starts at 1, so element 0 of skRecords is never read.
            For I = 1 To UBound(skRecords)
                If skRecords(I).skCode <> "" Then
                    RollJyKsu += 1
                    ReDim Preserve RollJy(RollJyKsu)
                    RollJy(RollJyKsu).hCode = "00"
                    RollJy(RollJyKsu).Code = skRecords(I).skCode
                    RollJy(RollJyKsu).Myung = skRecords(I).skCode & " " & skRecords(I).skMyung
                    RollJy(RollJyKsu).skMyung = skRecords(I).skMyung
                    RollJy(RollJyKsu).Ymd = skRecords(I).Symd
                End If

            Next

        End If

        ' When character 17 is "Y", the visit's jc rows with jc_chgubun '3' are added as hCode
        ' "01" entries in jc_dup order.
        If Mid(modCommon.WSREC.RollprtSet, 17, 1) = "Y" Then '/*처방전 처방명칭*/

            ' The table name is JCTABLE followed by the first six characters of CurrentRecord.Ymd.
            ' Each visit therefore reads the table for its own Ymd prefix.
            Dim JcTableName = JCTABLE & Strings.Left(CurrentRecord.Ymd, 6)
            StrStr = String.Format(vbCrLf & "                SELECT jc_chamgo FROM {0} " & vbCrLf & "                WHERE jc_saup = '{1}'" & vbCrLf & "                AND jc_weibgu = '{2}' " & vbCrLf & "                AND jc_jinchal = '{3}' " & vbCrLf & "                AND jc_chart = '{4}' " & vbCrLf & "                AND jc_yuhyung= '{5}' " & vbCrLf & "                AND jc_ymd=  '{6}' " & vbCrLf & "                AND jc_chgubun = '3' " & vbCrLf & "                ORDER BY jc_dup ASC  ", JcTableName, CurrentRecord.Saup, CurrentRecord.Weibgu, CurrentRecord.Jinchal, CurrentRecord.Chart, CurrentRecord.Yuhyung, CurrentRecord.Ymd)
            JyDt = My_SELECT(DbConnection, StrStr, DBStr)

            If JyDt.Rows.Count > 0 Then
                For Each row1 As DataRow In JyDt.Rows
                    ' Appending "" turns a DBNull column into an empty string, so Trim works and
                    ' blank notes are skipped.
                    If Trim(row1!jc_chamgo & "") <> "" Then
                        RollJyKsu += 1
                        ReDim Preserve RollJy(RollJyKsu)
                        RollJy(RollJyKsu).hCode = "01"
                        RollJy(RollJyKsu).Myung = Trim(row1!jc_chamgo & "")
                    End If
                Next
            End If
            JyDt.Dispose()
        End If
        ' Only SetRowBoo sets JyExists, so entries from the sk and jc sources never count as
        ' existing jy items.
        JyExists = False

        Dim JyTableName = JYTABLE & Strings.Left(CurrentRecord.Ymd, 6)
        ' Cancelled items (jy_dc = '1') are excluded. Ordering by hcode, mcode and dup fixes the
        ' insertion order that the later stable sort keeps within each hCode.
        StrStr = String.Format(vbCrLf & "            SELECT jy_hcode, jy_mcode, jy_yscode, jy_myung, jy_wecode, jy_ilto , jy_chongto, jy_haesu, jy_yongbup " & vbCrLf & "            FROM {0} " & vbCrLf & "            WHERE jy_saup = '{1}'  " & vbCrLf & "            AND jy_weibgu = '{2}' " & vbCrLf & "            AND jy_jinchal = '{3}' " & vbCrLf & "            AND jy_chart = '{4}' " & vbCrLf & "            AND jy_yuhyung= '{5}' " & vbCrLf & "            AND jy_ymd = '{6}' " & vbCrLf & "            AND jy_dc <> '1' " & vbCrLf & "            ORDER BY jy_hcode ASC, jy_mcode ASC, jy_dup ASC ", JyTableName, CurrentRecord.Saup, CurrentRecord.Weibgu, CurrentRecord.Jinchal, CurrentRecord.Chart, CurrentRecord.Yuhyung, CurrentRecord.Ymd)
        JyDt = My_SELECT(DbConnection, StrStr, DBStr)

        If JyDt.Rows.Count > 0 Then
            For Each row1 As DataRow In JyDt.Rows
                Dim jyRec As New jyRecord
                jyRec.hCode = Trim(row1!jy_hcode & "")
                jyRec.ysCode = Trim(row1!jy_yscode & "")
                jyRec.Haesu = row1!jy_haesu
                jyRec.Myung = Trim(row1!jy_myung & "")
                jyRec.Wecode = Trim(row1!jy_wecode & "")
                jyRec.Ilto = row1!jy_ilto
                jyRec.Chongto = row1!jy_chongto
                jyRec.Yongbup = Trim(row1!jy_yongbup & "")

                ' The lambda captures RollJy, RollJyKsu, JyExists and this iteration's jyRec. Each
                ' call appends one entry with the given hCode and the item's name, and marks that
                ' a jy item was added.
                Dim SetRowBoo As New HCodeAction(Of String)(Sub(RowHcode As String)
                                                                RollJyKsu += 1
                                                                ReDim Preserve RollJy(RollJyKsu)
                                                                RollJy(RollJyKsu).hCode = RowHcode
                                                                RollJy(RollJyKsu).Myung = Trim(jyRec.Myung)
                                                                JyExists = True
                                                            End Sub)

                ' An item with no ysCode is a free-text line. It is added as "01" only when
                ' character 17 is "Y" and the name is non-empty.
                If Trim(jyRec.ysCode) = "" Then
                    If Mid(WSREC.RollprtSet, 17, 1) = "Y" Then
                        If Trim(jyRec.Myung) <> "" Then
                            SetRowBoo("01")
                        End If
                    End If

                Else
                    ' Each listed hCode has its own flag position: 03→1, 04→3, 06→5, 08→7, 09→9,
                    ' 10→11, 13→13. For example, hCode "04" with character 3 "Y" is added under
                    ' "04".
                    If (jyRec.hCode = "03" And Mid(WSREC.RollprtSet, 1, 1) = "Y") OrElse (jyRec.hCode = "04" And Mid(WSREC.RollprtSet, 3, 1) = "Y") OrElse
                       (jyRec.hCode = "06" And Mid(WSREC.RollprtSet, 5, 1) = "Y") OrElse (jyRec.hCode = "08" And Mid(WSREC.RollprtSet, 7, 1) = "Y") OrElse
                       (jyRec.hCode = "09" And Mid(WSREC.RollprtSet, 9, 1) = "Y") OrElse (jyRec.hCode = "10" And Mid(WSREC.RollprtSet, 11, 1) = "Y") OrElse
                       (jyRec.hCode = "13" And Mid(WSREC.RollprtSet, 13, 1) = "Y") Then '/*HCode 외 처방명칭*/

                        SetRowBoo(jyRec.hCode)
                    Else
                        ' The remaining codes 01, 02, 05, 07, 11, 12, 14 and 15 are grouped under
                        ' "15" when character 15 is "Y". A listed code whose flag is not "Y" falls
                        ' through to here, is not in this set, and is dropped (for example "03"
                        ' with character 1 blank).
                        If Mid(WSREC.RollprtSet, 15, 1) = "Y" And
                           (jyRec.hCode = "01" Or jyRec.hCode = "02" Or jyRec.hCode = "05" Or jyRec.hCode = "07" Or jyRec.hCode = "11" Or jyRec.hCode = "12" Or jyRec.hCode = "14" Or jyRec.hCode = "15") Then '/*기타 처방*/
                            SetRowBoo("15")
                        End If

                    End If
                End If

            Next
        End If
        JyDt.Dispose()
        JyDt = Nothing


        ' When RollOnlyHCodeExists is True and no jy item was added, nothing is printed, even if
        ' sk or jc entries exist.
        If modCommon.WSREC.RollOnlyHCodeExists = False OrElse JyExists = True Then '/*비급여 포함한다*/
            ' OrderBy is a stable sort on the hCode string. "00" entries come first, then "01",
            ' and so on, and entries with the same hCode keep their insertion order. Slot 0 is
            ' sorted along with the rest.
            RollJy = RollJy.OrderBy(Function(s) s.hCode).ToArray

            Dim Gyobu = GetGyobu() '/*교부번호*/
            Dim Weibgu = WeibguStr() '/*외래or입원*/
            Dim Yuhyung = YuhyungStr() '/*보험or자보*/
            Dim Sunbun As String = ""
            Dim Ilyun As Integer
            Dim Dup As Integer
            GetIlyunDup(Ilyun, Dup, Sunbun) '수납번호 = inroll에서 첫번째로 읽어옴
            Dim DoctorName As String = ""
            Dim Meonheo As String = ""
            GetDocNameMeonheo(DoctorName, Meonheo)  '/*doctor에서  Doctor.doctorname ,Doctor.meonheo */
            Dim Naimsg As String = GetNaiStr() '/*나이(ex  16세 2개월)*/
            Dim ChojaeStr As String = modCommon.chojaeNameSeek(CurrentRecord.Weibgu, CurrentRecord.Chojae, CurrentRecord.Ymd) '/*초재진*/

            '/*처방전라벨 인쇄순서 결정부분*/
            Select Case Mid(modCommon.WSREC.RollprtSet, 21, 1)
                ' Character 21 is read again here rather than using RolPrtGB. "1", "4" and any
                ' invalid character reach Case Else, which receives RolPrtGB ("1" after the
                ' fallback).
                Case "2", "3"
                    RollPrintObject(RollJy, Gyobu, Weibgu, Yuhyung, Ilyun, Dup, Sunbun, DoctorName, Meonheo, Naimsg, ChojaeStr)
                Case "5"
                    RollPrintBixolon(RollJy, Gyobu, Weibgu, Yuhyung, Ilyun, Dup, Sunbun, DoctorName, Meonheo, Naimsg, ChojaeStr)
                Case "6"
                    RollPrintType6(RollJy, Gyobu, Weibgu, Yuhyung, Ilyun, Dup, Sunbun, DoctorName, Meonheo, Naimsg, ChojaeStr) '/*TYPE-6.rpt*/
                Case Else
                    RollPrintDirect(RollJy, RolPrtGB, Gyobu, Weibgu, Yuhyung, Ilyun, Dup, Sunbun, DoctorName, Meonheo, Naimsg, ChojaeStr)
            End Select

        End If

    End Sub
    ''' <summary>
    ''' Weibgu "1" gives the inpatient label; every other value gives the outpatient label.
    ''' </summary>
    Private Function WeibguStr() As String
        If CurrentRecord.Weibgu = "1" Then
            WeibguStr = "(입   원)"
        Else
            WeibguStr = "(외   래)"
        End If
    End Function

    ''' <summary>
    ''' A Yuhyung code not listed returns an empty string.
    ''' </summary>
    Private Function YuhyungStr() As String
        YuhyungStr = ""
        Select Case CurrentRecord.Yuhyung
            Case "04"
                YuhyungStr = "(보   험)"
            Case "05"
                YuhyungStr = "(의료급여)"
            Case "06"
                YuhyungStr = "(일   반)"
            Case "07"
                YuhyungStr = "(자  보)"
            Case "08"
                YuhyungStr = "(산  재)"
            Case "09"
                YuhyungStr = "(보험100%)"
        End Select
    End Function
    ''' <summary>
    ''' Reuses the ilyun of the visit's latest inroll row and sets Dup to that row's ir_dup plus 1.
    ''' With no row, it takes MaxInRollIlyun for the date and sets Dup to 0.
    ''' </summary>
    Private Sub GetIlyunDup(ByRef Ilyun As Integer, ByRef Dup As Integer, ByRef Sunbun As String)

        Dim SqlStr = String.Format(vbCrLf & "            SELECT ir_ilyun, ir_dup FROM inroll " & vbCrLf & "            WHERE ir_ymd = '{0}' " & vbCrLf & "            AND ir_saup = '{1}' " & vbCrLf & "            AND ir_weibgu = '{2}' " & vbCrLf & "            AND ir_chart = '{3}' " & vbCrLf & "            AND ir_yuhyung = '{4}' ", CurrentRecord.Ymd, CurrentRecord.Saup, CurrentRecord.Weibgu, CurrentRecord.Chart, CurrentRecord.Yuhyung)

        ' The doctor (jinchal) filter is added only when the Saup's kSetup10 is "M" or its
        ' kSetup28 is "Y". Otherwise rows for any doctor on that visit key match.
        If UCase(Trim(PatientSetupRecords(CurrentRecord.Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(CurrentRecord.Saup).kSetup28)) = "Y" Then
            SqlStr &= String.Format(vbCrLf & "            AND ir_jinchal = '{0}' ", CurrentRecord.Jinchal)
        End If
        SqlStr &= " " & vbCrLf & "            ORDER BY ir_dup DESC "
        Dim InrollDt = My_SELECT(DbConnection, SqlStr, WSREC.DBDir)
        If InrollDt.Rows.Count > 0 Then
            Ilyun = InrollDt.Rows(0)!ir_ilyun
            Dup = InrollDt.Rows(0)!ir_dup + 1
        Else
            Ilyun = MaxInRollIlyun(CurrentRecord.Ymd)
            Dup = 0
        End If
        InrollDt.Dispose()

        ' Example: Ilyun 42 with Dup 0 gives "00042", and with Dup 2 gives "00042-2".
        If Dup = 0 Then
            Sunbun = Format(Ilyun, "00000")
        Else
            Sunbun = Format(Ilyun, "00000") & "-" & Dup
        End If
    End Sub
    ''' <summary>
    ''' Returns "" unless Cherbang is "Y". Otherwise it takes the text before the first ":" in
    ''' com_Gyobu, applies Val and pads to five digits, so "123:…" gives "00123" and non-numeric
    ''' text gives "00000".
    ''' </summary>
    Private Function GetGyobu() As String
        Dim GyoStr = ""
        If UCase(Trim(CurrentRecord.Cherbang)) = "Y" Then
            GyoStr = Format(Val(Split(Public_Main.com_Gyobu.Text, ":")(0)), "00000")
        End If
        Return GyoStr
    End Function
    ''' <summary>
    ''' The latest doctor row with doctor_ymd on or before the visit date wins. If none exists, the
    ''' ByRef arguments keep the caller's values.
    ''' </summary>
    Private Sub GetDocNameMeonheo(ByRef DoctorName As String, ByRef Meonheo As String)
        Dim StrStr As String

        StrStr = String.Format(vbCrLf & "            SELECT doctor_name, doctor_meonheo FROM doctor " & vbCrLf & "            WHERE doctor_code = '{0}' " & vbCrLf & "            AND doctor_ymd <= '{1}' " & vbCrLf & "            ORDER BY doctor_ymd DESC ", CurrentRecord.Jinchal, CurrentRecord.Ymd)
        Dim dokDt = My_SELECT(DbConnection, StrStr, WSREC.DBDir)
        If dokDt.Rows.Count > 0 Then
            DoctorName = Trim(dokDt.Rows(0)!doctor_name & "")
            Meonheo = Trim(dokDt.Rows(0)!doctor_meonheo & "")
        End If
        dokDt.Dispose()
    End Sub

    ''' <summary>
    ''' Under age 8 the label adds months, taken from Gaewol starting at its fifth character. The
    ''' years come from Val of the first three characters of Age.
    ''' </summary>
    Private Function GetNaiStr() As String
        If CurrentRecord.Age < 8 Then   '/*8세(합침) 미만(5세)(6개월)*/

            Return String.Format("{0}세 {1}개월", Val(Strings.Left(CurrentRecord.Age, 3)), Trim(Mid(CurrentRecord.Gaewol, 5)))
        Else
            Return String.Format("{0}세", Val(Strings.Left(CurrentRecord.Age, 3)))
        End If

    End Function

    ''' <summary>
    ''' Builds a REPLACE … SET statement, which under MySQL syntax removes any row sharing a unique
    ''' key with the new values before inserting them.
    ''' </summary>
    Private Sub ReplaceInroll(Ilyun As Integer, Dup As Integer)

        Dim StrStr As String

        StrStr = String.Format(vbCrLf & "            REPLACE inroll SET" & vbCrLf & "              ir_ymd = '{0}'" & vbCrLf & "            , ir_ilyun = {1}" & vbCrLf & "            , ir_dup = {2}" & vbCrLf & "            , ir_saup = '{3}'" & vbCrLf & "            , ir_weibgu = '{4}'" & vbCrLf & "            , ir_chart = '{5}'" & vbCrLf & "            , ir_yuhyung = '{6}'" & vbCrLf & "            , ir_jinchal = '{7}' ", CurrentRecord.Ymd, Ilyun, Dup, CurrentRecord.Saup, CurrentRecord.Weibgu, CurrentRecord.Chart, CurrentRecord.Yuhyung, CurrentRecord.Jinchal)


        My_EXECUTE(DbConnection, StrStr, WSREC.DBDir)


    End Sub
    ''' <summary>
    ''' Codes without a label (02, 05, 07, 11, 12, 14 or anything unknown) return an empty string
    ''' via RetStr.
    ''' </summary>
    Private Function HCodeStr(hCode As String) As String '/*HCode별 명칭*/
        Dim RetStr As String = ""
        Select Case hCode
            Case "00"
                HCodeStr = "00 상   병   명"
            Case "01"
                HCodeStr = "01 증        상"
            Case "03"
                HCodeStr = "03 투약및처방전"
            Case "04"
                HCodeStr = "04 주   사   료"
            Case "06"
                HCodeStr = "06 물 리 치 료 료"
            Case "08"
                HCodeStr = "08 처치 및 수술료"
            Case "09"
                HCodeStr = "09 검   사   료"
            Case "10"
                HCodeStr = "10 방 사  선 료"
            Case "13"
                HCodeStr = "13 예 방  접 종"
            Case "15"
                HCodeStr = "15 기        타"
            Case Else
                HCodeStr = RetStr
        End Select
    End Function
    ''' <summary>
    ''' Reads the first row of the column keyed "수납금액" on the first sheet of the payment spread. A
    ''' non-numeric or empty cell returns 0.
    ''' </summary>
    Private Function GetSunapKumak() As Double
        With CType(Public_Main.frmsprSunap, frmsprSunap).spr_Sunap.Sheets(0)
            Dim CellValue = .Cells(0, .Columns("수납금액").Index).Value
            Dim KumakStr As Double = If(IsNumeric(CellValue), CDbl(CellValue), 0)
            Return KumakStr
        End With
    End Function
End Class
