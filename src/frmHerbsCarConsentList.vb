' Lists consent records from the herbscarconsent table for a chosen date range and an optional
' chart number, and can print the list or save it to Excel. The caller must run firstSetting
' before use: it sets both date pickers to today and wires the chart box handlers. The chart box
' turns typed input into "chart (name)" text by looking it up in the wj table or through the
' search DLL. listLoad then takes the part before the first space as the chart filter. The buttons
' are routed by their caption text.
Imports DevComponents.DotNetBar
Imports DevExpress.XtraEditors
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon
Imports pelnodexModComSpread
Public Class frmHerbsCarConsentList
    Friend musrR As pelnodexVarSetup.clsVarSetup.userRecord
    Private isLoaded As Boolean = False
    ''' <summary>
    ''' AddHandler does not check for handlers already attached, so calling this twice makes each
    ''' chart box event fire twice.
    ''' </summary>
    Public Function firstSetting() As Boolean
        SpreadSetCursor(Me)
        dtpSymd.Value = Format(Now, "yyyy-MM-dd")
        dtpEymd.Value = Format(Now, "yyyy-MM-dd")
        txtChartEvent_Set(txtChart)
        isLoaded = True
        Return True
    End Function

    Friend Sub txtChartEvent_Set(txtChart As DevComponents.DotNetBar.Controls.TextBoxX)
        AddHandler txtChart.ButtonCustomClick, AddressOf txtChart_ButtonCustomClick
        AddHandler txtChart.ButtonCustom2Click, AddressOf txtChart_ButtonCustom2Click
        AddHandler txtChart.KeyDown, AddressOf txtChart_KeyDown
    End Sub

    Private Sub txtChart_ButtonCustomClick(sender As Object, e As EventArgs)
        sender.Text = ""
    End Sub

    ''' <summary>
    ''' After the search call, characters 1–8 of Value become the chart and characters from 11 on
    ''' become the name, skipping 9–10. If the chart part is blank, the box text is left unchanged.
    ''' </summary>
    Private Sub InjukSearchShow(sender As Object, Optional Value As String = "")
        Dim pelnodexSeek As Object = DllReflection("pelnodexSeek.dll", "clsSeek")
        Call pelnodexSeek.InjukSearch(WSREC, DbConnection, "통합", Value)
        Dim lChart As String = Mid(Value, 1, 8)
        If Trim(lChart) <> "" Then
            Dim lSuname As String = Mid(Value, 11)
            sender.Text = lChart & " (" & lSuname & ")"
        End If
    End Sub
    Private Sub txtChart_ButtonCustom2Click(sender As Object, e As EventArgs)
        InjukSearchShow(sender)
    End Sub

    ''' <summary>
    ''' Only Enter triggers a lookup. Numeric input is padded to eight digits, so "123" becomes
    ''' "00000123". Any other input is matched exactly against the name.
    ''' </summary>
    Private Sub txtChart_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode <> Keys.Enter Then Return
        '01.변수 정의
        Dim Chart As String = Trim(Strings.Left(sender.Text, 8))
        Dim sSql As String = " SELECT wj_chart, wj_suname FROM wj"
        If IsNumeric(Chart) = True Then
            Chart = Format(Val(Chart), "00000000")
            sSql = sSql & " WHERE wj_chart = '" & Chart & "' "
        Else
            sSql = sSql & " WHERE wj_suname = '" & MySqlHelper.EscapeString(Chart) & "' "
        End If

        Dim dt As DataTable = My_SELECT(DbConnection, sSql, WSREC.DBDir)

        ' With no match the search opens empty, one match fills the box directly, and several
        ' matches open the search with the typed text.
        Select Case dt.Rows.Count
            Case 0
                InjukSearchShow(sender)
            Case 1
                sender.Text = Trim(dt.Rows(0).Item("wj_chart")) & " (" & Trim(dt.Rows(0).Item("wj_suname")) & ")"
            Case Else
                InjukSearchShow(sender, Chart)
        End Select
    End Sub

    ''' <summary>
    ''' The action is chosen by the trimmed caption, so changing a button's text breaks its mapping.
    ''' </summary>
    Private Sub cmdSeek_Click(sender As Object, e As EventArgs) Handles btnSeek.Click, btnExit.Click, btnPrint.Click, btnExcel.Click
        Select Case Trim(sender.text)
            Case "조회"
                Call listLoad()
            Case "출력"
                Call paperPrint()
            Case "엑셀"
                Call excelPrint()
            Case "종료"
                Call Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' The grid is cleared first, so a rejected date range or an empty result leaves it blank.
    ''' </summary>
    Private Function listLoad() As Boolean
        With sprList.ActiveSheet
            If .RowCount > 0 Then
                .RemoveRows(0, .RowCount)
            End If
            .RowCount = 0
        End With
        '
        Dim Symd As String = Format(dtpSymd.Value, "yyyyMMdd")
        Dim Eymd As String = Format(dtpEymd.Value, "yyyyMMdd")
        ' Both dates are yyyyMMdd strings, so comparing them as strings gives chronological order.
        If Trim(Symd) > Trim(Eymd) Then
            MsgBox("시작일자가 종료일자보다 큽니다.!!", MsgBoxStyle.Information, "예 시 회 사 (주)")
            Return False
        End If
        ' Splitting on a space drops the " (name)" suffix. Empty text yields "", which means no
        ' chart filter.
        Dim sChart As String = Trim(Split(Trim(txtChart.Text), " ")(0))
        Return herbsCarConsentListLoad(Symd, Eymd, sChart)
    End Function

    ''' <summary>
    ''' Both date bounds are inclusive, and rows whose hcc_dc is '1' are excluded. Returns False
    ''' when nothing matches.
    ''' </summary>
    Private Function herbsCarConsentListLoad(Symd As String, Eymd As String, sChart As String) As Boolean
        Dim hcsR As New pelnodexModCommon.clsHerbsCarStructure.herbsCarConsentRecord
        Dim sSql As String = " SELECT * FROM herbscarconsent
            WHERE hcc_ymd >= '" & Symd & "'
            AND hcc_ymd <= '" & Eymd & "' "
        If Trim(sChart) <> "" Then
            sSql = sSql & vbLf & " AND hcc_chart = '" & MySqlHelper.EscapeString(sChart) & "' "
        End If
        sSql = sSql + vbLf + " 
AND hcc_dc <> '1' 
ORDER BY hcc_ymd ASC, hcc_chart ASC"
        Dim dt As DataTable = My_SELECT(DbConnection, sSql, WSREC.DBDir)
        If dt.Rows.Count < 1 Then
            dt.Dispose()
            dt = Nothing
            Return False
        End If
        ' Rows are allocated up front so spreadInsert can find the next empty row. The count is
        ' then trimmed to the last row holding data.
        sprList.ActiveSheet.RowCount = dt.Rows.Count
        For Each dr As DataRow In dt.Rows
            Call hcsR.readFromDr(dr)
            Call spreadInsert(hcsR)
        Next

        dt.Dispose()
        dt = Nothing
        With sprList.ActiveSheet
            .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
        End With
        Return True
    End Function

    ''' <summary>
    ''' Writes to the row after the last non-empty data row. A stored date of 20240105 shows as
    ''' 2024-01-05. A flag of "1" becomes True and any other value becomes False.
    ''' </summary>
    Private Sub spreadInsert(hcsR As pelnodexModCommon.clsHerbsCarStructure.herbsCarConsentRecord)
        Dim nRow As Integer = 0
        With sprList.ActiveSheet
            nRow = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            CellX(sprList.ActiveSheet, nRow, "동의일자").Tag = hcsR
            CellX(sprList.ActiveSheet, nRow, "동의일자").Value = Format(Val(hcsR.Ymd), "0000-00-00")
            CellX(sprList.ActiveSheet, nRow, "차트번호").Value = Trim(hcsR.Chart)
            CellX(sprList.ActiveSheet, nRow, "수진자명").Value = Trim(hcsR.Suname)
            CellX(sprList.ActiveSheet, nRow, "생년월일").Value = Format(Val(hcsR.birthDay), "0000-00-00")
            CellX(sprList.ActiveSheet, nRow, "개인정보동의").Value = Trim(hcsR.개인정보동의) = "1"
            CellX(sprList.ActiveSheet, nRow, "민감정보동의").Value = Trim(hcsR.민감정보동의) = "1"
            CellX(sprList.ActiveSheet, nRow, "개인정보제3자제공동의").Value = Trim(hcsR.개인정보제3자제공동의) = "1"
            CellX(sprList.ActiveSheet, nRow, "민감정보제3자제공동의").Value = Trim(hcsR.민감정보제3자제공동의) = "1"
            ' The guardian columns are filled only when Under14 is "1", so for other rows they
            ' stay empty.
            If Trim(hcsR.Under14) = "1" Then
                CellX(sprList.ActiveSheet, nRow, "법정대리인동의").Value = Trim(hcsR.법정대리인동의) = "1"
                CellX(sprList.ActiveSheet, nRow, "법정대리인").Value = Trim(hcsR.guardName)
                CellX(sprList.ActiveSheet, nRow, "법정대리인전화번호").Value = Trim(hcsR.guardTel)
            End If
            CellX(sprList.ActiveSheet, nRow, "관계").Value = Trim(hcsR.Relation)
            CellX(sprList.ActiveSheet, nRow, "동의자성명").Value = Trim(hcsR.Name)
            ' The 14-digit timestamp is shown split into date and time parts.
            CellX(sprList.ActiveSheet, nRow, "동의일시").Value = Format(Val(hcsR.inDate), "0000-00-00 00:00:00")
        End With
    End Sub

    Private Sub paperPrint()
        ' Prints the grid under the list title, with the header shown.
        Call clsSpreadPrint.SpreadEasyPrint(sprList, 0, "자동차보험 첩약동의 리스트", "", "", "", False, PrintHeader.Show, PrintHeader.Show, False)
    End Sub
    Private Sub excelPrint()
        ' Saves the grid to Excel under the list's file name.
        Call SaveExcel("자동차보험첩약동의리스트", sprList, True)
    End Sub
End Class
