' Prints a prescription roll slip in one of two ways: as a positioned label through modBixolon
' (RollPrintType6), or as plain text lines handed to DirectPrint (RollPrintDirect). Both walk Roll
' from index 1 and skip entries whose hCode is blank. Each writes a heading line whenever hCode
' changes, lays out columns by group, and adds the total from GetSunapKumak before calling
' ReplaceInroll(Ilyun, Dup). MaxInRollIlyun reads the highest ir_ilyun for a date and the current
' Saup and Weibgu. InPrint checks the setup strings and the user's print permission. All of these
' rely on the shared WSREC, CurrentRecord and OrderData.
Option Strict Off
Option Explicit On

Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon.modCommon
Imports MySql.Data.MySqlClient

Partial Public Class frmPrescriptions
    Inherits UserControl

#Region "변수선언"
#End Region

    ''' <summary>
    ''' Draws the slip as a label using dot coordinates. Index 0 of Roll is never read.
    ''' </summary>
    Private Sub RollPrintType6(Roll() As RollJy, ByVal Gyobu As String, ByVal Weibgu As String,
                               ByVal Yuhyung As String, ByVal Ilyun As Integer, ByVal Dup As Integer, ByVal Sunbun As String, DoctorName As String,
                               ByVal Meonheo As String, ByVal Naimsg As String, ByVal Chojae As String)

        ' WSREC.RollPrt names the printer. If it is blank, the system default printer is used.
        Dim ptr As String = Trim(WSREC.RollPrt)
        Dim Widths As Integer
        Dim HCnts As Integer
        Dim Lengs As Integer
        Dim SunapG As Double
        Dim OneHCode As String
        Dim LineTop As Integer

        If ptr = "" Then
            Dim pSetting As New Printing.PrinterSettings
            ptr = pSetting.DefaultPageSettings.PrinterSettings.PrinterName
        End If
        ' If the connection fails, the method returns without printing and without calling
        ' ReplaceInroll.
        If modBixolon.ConnectPrinter(ptr) = False Then Exit Sub

        Widths = 40
        Dim pLines As Integer = 5 '프린트 시작줄 Set
        ' Paper length is estimated from row count: UBound(Roll) plus 16 fixed rows plus
        ' hCodeCount(Roll), at 37 dots each. Rows advance only 35 dots, so this leaves spare
        ' paper. For example, UBound 5 with hCodeCount 2 gives HCnts 23 and Lengs 40 + 851 = 891.
        HCnts = UBound(Roll) + 16 + hCodeCount(Roll)
        Lengs = Widths + (HCnts * 37)

        ' All drawing calls sit between StartLabel and the closing Prints and EndLabel calls. The
        ' buffer is cleared after the paper is set up.
        modBixolon.StartLabel()
        modBixolon.SetConfigOfPrinter(3, 20, modBixolon.BOTTOM, True, 0, False)
        modBixolon.SetPaper(0, 0, 812, Lengs, 1, 0, 24)
        modBixolon.ClearBuffer()

        ' The first argument is x and the second is y. pLines (5) therefore works as the left
        ' margin and Widths (40) as the top margin, despite their names.
        modBixolon.PrintDeviceFont(pLines + 20, Widths + 0, 98, 1, 1, 0, False, "진료일자 : ")
        modBixolon.PrintDeviceFont(pLines + 160, Widths + 0, 98, 1, 1, 0, True, sFormat(CurrentRecord.Ymd, "0000년 00월 00일") & Weibgu)
        modBixolon.PrintDeviceFont(pLines + 20, Widths + 35, 98, 1, 1, 0, False, "주 치 의 : ")
        modBixolon.PrintDeviceFont(pLines + 160, Widths + 35, 98, 1, 1, 0, False, DoctorName)
        modBixolon.PrintDeviceFont(pLines + 450, Widths + 35, 98, 1, 1, 0, False, "면허번호 : ")
        modBixolon.PrintDeviceFont(pLines + 590, Widths + 35, 98, 1, 1, 0, False, Meonheo)
        ' Draws a 4-dot horizontal rule from x 23 to x 798 that separates the header sections.
        modBixolon.PrintBlock(pLines + 18, Widths + 70, 798, Widths + 74, 0, 0)

        modBixolon.PrintDeviceFont(pLines + 20, Widths + 90, 98, 1, 1, 0, False, "차트번호 : ")
        modBixolon.PrintDeviceFont(pLines + 160, Widths + 90, 98, 1, 1, 0, True, CurrentRecord.Chart + " " + Yuhyung)
        modBixolon.PrintDeviceFont(pLines + 450, Widths + 90, 98, 1, 1, 0, False, "수진자명 : ")
        modBixolon.PrintDeviceFont(pLines + 590, Widths + 90, 98, 1, 1, 0, False, Trim(OrderData.Suname))
        modBixolon.PrintDeviceFont(pLines + 20, Widths + 125, 98, 1, 1, 0, False, "주민번호 : ")
        ' Only the first 7 characters of Jumin are printed, formatted as 6-1. The rest are shown
        ' as asterisks.
        modBixolon.PrintDeviceFont(pLines + 160, Widths + 125, 98, 1, 1, 0, False, sFormat(Strings.Left(OrderData.Jumin, 7), "000000-0") & "******")
        modBixolon.PrintDeviceFont(pLines + 450, Widths + 125, 98, 1, 1, 0, False, "나    이 : ")
        modBixolon.PrintDeviceFont(pLines + 590, Widths + 125, 98, 1, 1, 0, False, Naimsg)

        modBixolon.PrintDeviceFont(pLines + 20, Widths + 160, 98, 1, 1, 0, False, "초 재 진 : ")
        modBixolon.PrintDeviceFont(pLines + 160, Widths + 160, 98, 1, 1, 0, False, Chojae)
        modBixolon.PrintDeviceFont(pLines + 450, Widths + 160, 98, 1, 1, 0, False, "진료시간 : ")
        modBixolon.PrintDeviceFont(pLines + 590, Widths + 160, 98, 1, 1, 0, False, sFormat(CurrentRecord.Time, "00:00"))
        modBixolon.PrintDeviceFont(pLines + 20, Widths + 195, 98, 1, 1, 0, False, "순    번 : ")
        modBixolon.PrintDeviceFont(pLines + 160, Widths + 195, 98, 1, 1, 0, False, Sunbun)
        modBixolon.PrintDeviceFont(pLines + 450, Widths + 195, 98, 1, 1, 0, False, "교부번호 : ")
        modBixolon.PrintDeviceFont(pLines + 590, Widths + 195, 98, 1, 1, 0, False, Gyobu)

        modBixolon.PrintBlock(pLines + 18, Widths + 240, 798, Widths + 244, 0, 0)

        modBixolon.PrintDeviceFont(pLines + 20, Widths + 260, 98, 1, 1, 0, False, "명칭")
        modBixolon.PrintDeviceFont(pLines + 180, Widths + 260, 98, 1, 1, 0, False, "일투")
        modBixolon.PrintDeviceFont(pLines + 480, Widths + 260, 98, 1, 1, 0, False, "D")
        modBixolon.PrintDeviceFont(pLines + 570, Widths + 260, 98, 1, 1, 0, False, "총투")
        modBixolon.PrintDeviceFont(pLines + 670, Widths + 260, 98, 1, 1, 0, False, "용법")
        modBixolon.PrintDeviceFont(pLines + 750, Widths + 260, 98, 1, 1, 0, False, "예")
        modBixolon.PrintBlock(pLines + 18, Widths + 295, 798, Widths + 299, 0, 0)
        '-------------------------------------------------------------------------------------------ROLL Stick

        OneHCode = ""
        ' Item rows start at y 320, just below the column-heading rule drawn at 295 to 299.
        LineTop = 320 'for Start
        For i As Integer = 1 To UBound(Roll)
            With Roll(i)
                If Trim(.hCode) = "" Then Continue For
                ' On a new group, a 35-dot gap comes first, except for the very first group; then
                ' the heading is printed. For example, group 00 puts its heading at 320 and its
                ' item at 355. A following group 02 then starts its heading at 425 and its item at
                ' 460.
                If Trim(OneHCode) <> Trim(.hCode) Then
                    If Trim(OneHCode) <> "" Then LineTop = LineTop + 35
                    modBixolon.PrintDeviceFont(pLines + 20, Widths + LineTop, 98, 1, 1, 0, True, HCodeStr(.hCode))
                    OneHCode = Trim(.hCode)
                    LineTop = LineTop + 35
                End If
                Dim varHCode As String = Trim(.hCode)
                ' Rows in group 00 show Code plus skMyung limited to 100. Group 01 shows only
                ' Myung limited to 50. Other groups fill every column, with Myung limited to 27.
                Select Case varHCode
                    Case "00"
                        modBixolon.PrintDeviceFont(pLines + 20, Widths + LineTop, 98, 1, 1, 0, False, Trim(Roll(i).Code))
                        modBixolon.PrintDeviceFont(pLines + 160, Widths + LineTop, 98, 1, 1, 0, False, HLeft(Trim(Roll(i).skMyung), 100, False))
                    Case "01"
                        modBixolon.PrintDeviceFont(pLines + 160, Widths + LineTop, 98, 1, 1, 0, False, HLeft(Trim(Roll(i).Myung), 50, False))
                    Case Else
                        modBixolon.PrintDeviceFont(pLines + 20, Widths + LineTop, 98, 1, 1, 0, False, Trim(Roll(i).Code))
                        modBixolon.PrintDeviceFont(pLines + 160, Widths + LineTop, 98, 1, 1, 0, False, HLeft(Trim(Roll(i).Myung), 27, False))
                        modBixolon.PrintDeviceFont(pLines + 500, Widths + LineTop, 98, 1, 1, 0, False, Trim(Roll(i).Ilto))
                        modBixolon.PrintDeviceFont(pLines + 570, Widths + LineTop, 98, 1, 1, 0, False, Trim(Roll(i).Haesu))
                        modBixolon.PrintDeviceFont(pLines + 620, Widths + LineTop, 98, 1, 1, 0, False, Trim(Roll(i).Chongto))
                        modBixolon.PrintDeviceFont(pLines + 670, Widths + LineTop, 98, 1, 1, 0, False, Trim(Roll(i).Yongbup))
                        modBixolon.PrintDeviceFont(pLines + 750, Widths + LineTop, 98, 1, 1, 0, False, Trim(Roll(i).Yewe))
                End Select
                ' Each item row advances 35 dots, whatever its group.
                LineTop = LineTop + 35
            End With
        Next i
        SunapG = GetSunapKumak()
        ' The closing rule sits at the next free row, and the total is printed 20 dots below it.
        modBixolon.PrintBlock(pLines + 18, Widths + LineTop, 798, Widths + LineTop + 4, 0, 0)

        modBixolon.PrintDeviceFont(pLines + 20, Widths + LineTop + 20, 98, 1, 1, 0, False, "     수납급액: ")
        modBixolon.PrintDeviceFont(pLines + 250, Widths + LineTop + 20, 98, 1, 1, 0, False, Format(SunapG, "#,###,###,##0"))

        modBixolon.Prints(1, 1)
        modBixolon.EndLabel()
        ' Runs only after the label has been printed and the job ended.
        Call ReplaceInroll(Ilyun, Dup)
    End Sub

    ''' <summary>
    ''' Builds the slip as a list of text lines. Each line has a fixed label followed by its value.
    ''' </summary>
    Private Sub RollPrintDirect(Roll() As RollJy, ByVal pMethod As String, ByVal Gyobu As String,
                              ByVal Weibgu As String, ByVal Yuhyung As String,
                              ByVal Ilyun As Integer, ByVal Dup As Integer, ByVal Sunbun As String,
                              DoctorName As String, ByVal Meonheo As String, ByVal Naimsg As String, ByVal Chojae As String)
        Dim PrtName As String = Trim(WSREC.RollPrt)
        ' A name starting with "\\" is used as a network path as it is. Any other name is resolved
        ' through GetPrintName(PrtName, True).
        Dim ptr As String = If(Strings.Mid(PrtName, 1, 2) = "\\", PrtName, GetPrintName(PrtName, True))
        Dim OneHCode As String = ""
        Dim oLine As List(Of String) = New List(Of String)
        Dim SunapG As Double

        oLine.Add("진료일자: " & sFormat(CurrentRecord.Ymd, "0000년 00월 00일") & Weibgu)
        oLine.Add("주 치 의: " + DoctorName + "")
        oLine.Add("면허번호: " + Meonheo + "")
        oLine.Add("-----------------------------------")

        oLine.Add("차트번호: " + CurrentRecord.Chart + "   " + Yuhyung)
        oLine.Add("주민번호: " & sFormat(Strings.Left(OrderData.Jumin, 7), "000000-0") & "******")
        oLine.Add("수진자명: " + Trim(OrderData.Suname) + "   나  이: " + Naimsg + "")
        oLine.Add("초 재 진: " + Chojae + "   진료시간: " & sFormat(CurrentRecord.Time, "00:00"))
        oLine.Add("순    번: " + Sunbun + "")
        oLine.Add("교부번호: " + Gyobu + "")

        oLine.Add("-----------------------------------")
        oLine.Add("    명 칭       일투  D  총 용법 예")
        oLine.Add("-----------------------------------")

        For i As Integer = 1 To UBound(Roll)
            With Roll(i)
                If Trim(.hCode) = "" Then Continue For
                ' Here hCode is compared without trimming, and a blank line comes before every
                ' group heading, including the first.
                If OneHCode <> .hCode Then
                    Dim SelMy As String = HCodeStr(.hCode)
                    oLine.Add("")
                    oLine.Add(cspModCommon.modCommon.HLeft(SelMy, 30, False)?.Trim())
                    OneHCode = .hCode
                End If
                ' Groups 00 and 01 print Myung as several lines. Carriage returns are removed and
                ' the text is split on line feeds, so CRLF and LF both break lines. Each line is
                ' limited to 40.
                If .hCode = "00" Or .hCode = "01" Then
                    Dim MyArr() As String = Split(Roll(i).Myung?.Replace(vbCr, ""), vbLf)
                    For Each myItem As String In MyArr
                        oLine.Add(cspModCommon.modCommon.HLeft(myItem, 40, False)?.Trim())
                    Next
                Else
                    ' Other groups join their fields with single spaces and no padding. Only Myung
                    ' is limited (to 16), so columns line up with the heading only when the field
                    ' widths happen to match.
                    oLine.Add(HLeft(Roll(i).Myung, 16, False) + " " + Roll(i).Ilto + " " + Roll(i).Haesu + " " + Roll(i).Chongto + " " + Roll(i).Yongbup + " " + Roll(i).Yewe)
                End If
            End With
        Next i

        SunapG = GetSunapKumak()
        oLine.Add("-----------------------------------")
        oLine.Add("            수납급액: " + Format(SunapG, "#,###,###,##0"))
        ' Four blank CRLF lines feed the paper forward before the ESC i control sequence that ends
        ' the job.
        oLine.Add(vbCrLf)
        oLine.Add(vbCrLf)
        oLine.Add(vbCrLf)
        oLine.Add(vbCrLf)
        oLine.Add(Chr(27) + "i")


        DirectPrint(ptr, oLine)
        Call ReplaceInroll(Ilyun, Dup)
    End Sub

    ''' <summary>
    ''' Returns the largest ir_ilyun for the date. The caller decides whether to add to it. IFNULL
    ''' turns "no matching rows" into 1.
    ''' </summary>
    Private Function MaxInRollIlyun(ByVal Ymd As String) As Integer
        MaxInRollIlyun = 1
        ' Every value is escaped with MySqlHelper.EscapeString, and Nothing becomes an empty
        ' string before being quoted into the query.
        Dim mySql As String = "
            SELECT IFNULL(MAX(ir_ilyun), 1) AS ilyun FROM inroll 
            WHERE ir_ymd = '" & MySqlHelper.EscapeString(If(Ymd, "")) & "' 
            AND ir_saup = '" & MySqlHelper.EscapeString(If(CurrentRecord.Saup, "")) & "' 
            AND ir_weibgu = '" & MySqlHelper.EscapeString(If(CurrentRecord.Weibgu, "")) & "' "
        Dim dTbl As DataTable = cspModCommon.modCommon.My_SELECT(cspModCommon.modCommon.DbConnection, mySql, WSREC.DBDir)
        ' An aggregate query without GROUP BY returns exactly one row, so the Else branch only
        ' runs if My_SELECT returns an empty table.
        If dTbl.Rows.Count > 0 Then
            MaxInRollIlyun = CInt(dTbl.Rows(0)("ilyun"))
        Else
            MaxInRollIlyun = 1
        End If
        dTbl.Dispose()
    End Function

    Private Sub InPrint(Ymd As String, saveGubun As Integer, daegiYn As Boolean)
        ' Slots 1 to 5 come from Setup44 to Setup48, and slot 9 comes from Setup49. Slots 0 and 6
        ' to 8 stay Nothing.
        Dim L_SpecPrint(9) As String
        Dim L_PrtAlsetup(9) As String
        Dim L_PosletPus(9) As String
        Dim L_PrtFormat(9) As String

        ' Each setup string is read by position: character 1 is a flag, characters 3 and 5 are
        ' single options, and everything from character 7 on is a format name.
        L_SpecPrint(1) = UCase(Strings.Left(WSREC.Setup44, 1))
        L_SpecPrint(2) = UCase(Strings.Left(WSREC.Setup45, 1))
        L_SpecPrint(3) = UCase(Strings.Left(WSREC.Setup46, 1))
        L_SpecPrint(4) = UCase(Strings.Left(WSREC.Setup47, 1))
        L_SpecPrint(5) = UCase(Strings.Left(WSREC.Setup48, 1))
        L_SpecPrint(9) = UCase(Strings.Left(WSREC.Setup49, 1))

        'Special setup
        L_PrtAlsetup(1) = Mid(WSREC.Setup44, 3, 1)
        L_PrtAlsetup(2) = Mid(WSREC.Setup45, 3, 1)
        L_PrtAlsetup(3) = Mid(WSREC.Setup46, 3, 1)
        L_PrtAlsetup(4) = Mid(WSREC.Setup47, 3, 1)
        L_PrtAlsetup(5) = Mid(WSREC.Setup48, 3, 1)
        L_PrtAlsetup(9) = Mid(WSREC.Setup49, 3, 1)

        L_PosletPus(1) = Mid(WSREC.Setup44, 5, 1)
        L_PosletPus(2) = Mid(WSREC.Setup45, 5, 1)
        L_PosletPus(3) = Mid(WSREC.Setup46, 5, 1)
        L_PosletPus(4) = Mid(WSREC.Setup47, 5, 1)
        L_PosletPus(5) = Mid(WSREC.Setup48, 5, 1)
        L_PosletPus(9) = Mid(WSREC.Setup49, 5, 1)

        L_PrtFormat(1) = Trim(Mid(WSREC.Setup44, 7))
        L_PrtFormat(2) = Trim(Mid(WSREC.Setup45, 7))
        L_PrtFormat(3) = Trim(Mid(WSREC.Setup46, 7))
        L_PrtFormat(4) = Trim(Mid(WSREC.Setup47, 7))
        L_PrtFormat(5) = Trim(Mid(WSREC.Setup48, 7))
        L_PrtFormat(9) = Trim(Mid(WSREC.Setup49, 7))

        ' The permission check runs only if three things hold. First, at least one slot flag is Y.
        ' Second, saveGubun is 1, or it is 2 and character 9 of Setup40 is Y. Third, JINSU and
        ' WSREC.NonYn have the same value.
        If ((L_SpecPrint(1) = "Y") Or (L_SpecPrint(2) = "Y") Or (L_SpecPrint(3) = "Y") Or (L_SpecPrint(4) = "Y") Or (L_SpecPrint(5) = "Y") Or (L_SpecPrint(9) = "Y")) AndAlso
            (((saveGubun = 1 Or (saveGubun = 2 And UCase(Mid(WSREC.Setup40, 9, 1)) = "Y"))) And
            ((JINSU = False And WSREC.NonYn = False) Or (JINSU = True And WSREC.NonYn = True))) Then

            ' Users whose aPrint value is not "1" get a message telling them they have no print
            ' permission.
            If Trim(_currentUser.aPrint) <> "1" Then
                Msg(_currentUser.Name & "님은 `인쇄`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            End If
        End If

    End Sub

End Class
