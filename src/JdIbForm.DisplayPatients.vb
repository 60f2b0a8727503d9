' Fills the patient list spreadsheet for the scheduled date and the selected department.
' DisplayPatientsInSheets first picks a branch by WeibguCode, then a summary loader by PgName,
' then a list loader by the selected tab's Tag. It then marks the search as done, refreshes the
' chart info display, marks same-name patients and scrolls to a chart. GetJdR reads back the
' record that a list row keeps in the Tag of its chart-number cell.
Imports cspModCommon

Partial Public Class JdIbForm
    Inherits UserControl
    Implements IByEntrySettingsObserver
    Implements IPatientListView

    Private Sub DisplayPatientsInSheets(chart As String, station As String, ward As String)
        Dim TheDate As String
        Dim sDept As String

        ' The schedule date is passed to every loader as an eight-digit year-month-day string.
        TheDate = Format(Public_Main.Schedule, "yyyyMMdd")
        sDept = CStr(Public_Main.com_Jinchal.SelectedValue)

        Dim Remember As clsSpread.Remember
        ' The tab Tag chooses the sub-list. A Tag that matches no Case loads only the summary for
        ' the page.
        Dim J_Que As String = Trim(CStr(Tab_Main.SelectedTab.Tag)) '진료실(협력)에서 사용 

        Dim chart1 As String = chart
        ' A blank chart falls back to RememberChart, so this copy must be taken before the next
        ' line clears it.
        If Trim(chart1) = "" Then chart1 = RememberChart

        RememberChart = "" '새로운 검색 이므로 초기화 
        SearchHeaderTextClear()
        pStateColumnDisPlay()

        ' Only this branch fixes the sheet rows around the reload and releases them at the end.
        ' The null-conditional calls skip both steps when no Remember is returned.
        If WeibguCode = "1" Then
            Remember = GetSheetRowsRemember()
            Remember?.FixRows(True)
            Select Case PgName
                Case "병동등록" : EMRByEnty_Sum(TheDate, sDept)
                    Select Case J_Que
                        Case "LIST"
                            EMRByEnty_PList(TheDate, sDept, Nothing, Nothing)
                        Case "CONSULT"
                            EMRByEnty_ConsultList(TheDate, "")
                        Case "PICKUP", "ACTING", "END"
                            EMRByEnty_Pickup(J_Que, TheDate, sDept, "")
                        Case "퇴원예정환자"
                            EMRByEnty_TeWonList(TheDate, sDept)
                        Case "퇴원완료환자"
                            EMRByEnty_TeWonCompList(TheDate, sDept)
                        Case "DC리스트"
                            EMRByEntry_DCList(TheDate, sDept, station, ward)
                    End Select
                Case "병동기록지"
                    ' Exit Select leaves the outer PgName Select, so non-LIST tabs on this page
                    ' load nothing. Execution still reaches the FixRows(False) call.
                    If J_Que <> "LIST" Then Exit Select
                    EMRByEnty_PList(TheDate, sDept, station, ward)
                Case "진료실", "수납등록", "한방진료실", "한방수납등록"
                    Jinryo_IbwonSum(TheDate, sDept)
                    Select Case J_Que
                        Case "진료", "전체", "완료"
                            Jinryo_IbwonList(TheDate, sDept, JinState)
                        Case "CONSULT"
                            EMRByEnty_ConsultList(TheDate, sDept)
                        Case "검안실"
                            OptometryLoad(TheDate, WeibguCode)
                        Case "검사실"
                            Jinryo_gdList("03", TheDate, WeibguCode, sDept)
                        Case "방사선실"
                            Jinryo_gdList("05", TheDate, WeibguCode, sDept)
                        Case "물리치료실"
                            ' IIf yields "02" when PgName starts with the two characters 한방,
                            ' otherwise "04". So "한방진료실" loads group "02" and "진료실" loads "04".
                            Jinryo_gdList(IIf(Strings.Left(PgName, 2) = "한방", "02", "04"), TheDate, WeibguCode, sDept)
                        Case "수술예약"
                            Jinryo_ykList(TheDate, sDept)
                        Case "입원대기"
                            Jinryo_IbDaegi(TheDate, sDept)
                        Case "퇴원예정환자"
                            EMRByEnty_TeWonList(TheDate, sDept)
                    End Select
                Case "처방등록", "한방처방등록"
                    Dim MsjID As String = ""
                    Cb_IbwonSum(TheDate, sDept)
                    ' Each tab name maps to a two-digit code. Any other tab leaves MsjID empty,
                    ' and that empty value is still passed to the list loader.
                    Select Case J_Que
                        Case "보험" : MsjID = "04"
                        Case "의급" : MsjID = "05"
                        Case "일반" : MsjID = "06"
                        Case "자보" : MsjID = "07"
                        Case "산재" : MsjID = "08"
                        Case "100%" : MsjID = "09"
                    End Select
                    cb_IbwonList(TheDate, sDept, True, True, MsjID)
            End Select
            Remember?.FixRows(False)

        Else
            Select Case PgName
                Case "진료실", "수납등록", "한방진료실", "한방수납등록"
                    Jinryo_WereSum(TheDate, sDept)
                    Select Case J_Que
                        Case "진료", "수납" : Jinryo_WereList(TheDate, sDept, False, "")
                        Case "전체" : Jinryo_WereList(TheDate, sDept, True, "")
                        Case "완료" : Jinryo_WereCompleteList(TheDate, sDept)
                        Case "검안실" : OptometryLoad(TheDate, WeibguCode)
                        Case "검사실" : Jinryo_gdList("03", TheDate, WeibguCode, sDept)
                        Case "방사선실" : Jinryo_gdList("05", TheDate, WeibguCode, sDept)
                        Case "물리치료실" : Jinryo_gdList(IIf(Strings.Left(PgName, 2) = "한방", "02", "04"), TheDate, WeibguCode, sDept)
                        Case "수술예약" : Jinryo_ykList(TheDate, sDept)
                        Case "건강검진" : Jinryo_gjList(TheDate, sDept)
                    End Select
                Case "처방등록", "한방처방등록"
                    cb_WereSum(TheDate, sDept)
                    Dim MsjID As String = ""
                    Select Case J_Que
                        Case "보험" : MsjID = "04"
                        Case "의급" : MsjID = "05"
                        Case "일반" : MsjID = "06"
                        Case "자보" : MsjID = "07"
                        Case "산재" : MsjID = "08"
                        Case "100%" : MsjID = "09"
                    End Select
                    ' Unlike the other branch, this loader also gets the raw chart argument, not
                    ' the chart1 fallback.
                    cb_WereList(TheDate, sDept, MsjID, True, chart)
            End Select
        End If

        ' This flag is set after any branch, including ones where no Case matched and nothing was
        ' loaded.
        _isSearched = True
        DisplayChartInfoService.Create(Me).Display()
        ' Runs over the active sheet, using the index of the column keyed 수진자명.
        Call New clsSpread.동명이인(sprList.ActiveSheet, sprList.ActiveSheet.Columns("수진자명").Index).SetText()

        ' Uses chart1, so an empty argument scrolls back to the chart that was remembered before
        ' the reset.
        Call SprChart_TopView(chart1)

    End Sub
    ''' <summary>
    ''' An empty sheet name means the active sheet, and Row -1 means its active row.
    ''' </summary>
    Private Function GetJdR(ByVal SheetName As String, Optional Row As Integer = -1) As JdIbRecord
        If String.IsNullOrWhiteSpace(SheetName) Then SheetName = sprList.ActiveSheet.SheetName
        With sprList.Sheets(SheetName)
            If Row = -1 Then Row = .ActiveRowIndex
            ' A row past the end gives an empty JdIbRecord instead of an index error.
            If .RowCount <= Row Then Return New JdIbRecord
            Dim tag = .Cells(Row, .Columns("차트번호").Index).Tag
            ' The exact type is compared, so a subclass of either type is not matched. A null Tag
            ' makes tag?.GetType Nothing, and the code falls through to the empty record.
            If tag?.GetType Is GetType(JdIbRecord) Then
                Return CType(tag, JdIbRecord)
            ElseIf tag?.GetType Is GetType(JdIbModel) Then
                Return CType(tag, JdIbModel).ToRecord
            End If
        End With
        Return New JdIbRecord
    End Function
End Class
