' Sets up the Spread patient-list sheets and the tab strip of the patient-list control. On load it
' sets which option-driven columns show, runs per-sheet column updaters for the pState columns,
' freezes the leading columns on some pages, then starts both timers and sets FormLoadChk.
' Tab_Display picks, from PgName and the stored settings, which of the ten tabs show and what each
' tab's Tag holds, then calls SheetDisplay. Changing tabs re-runs mSearch with _isTabChanged
' raised for the length of that call.
Imports cspModCommon
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.DrawingSpace
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread

Partial Public Class JdIbForm
    Inherits System.Windows.Forms.UserControl
    Implements IPatientListView
    Implements IByEntrySettingsObserver

#Region "속성변수"

#End Region

    ''' <summary>
    ''' Returns True only when the column's Tag text is one of the fixed names listed below (pState1
    ''' through pState10 among them); any other tag gives False.
    ''' </summary>
    Private Function IsSearchAllColumn(column As Integer) As Boolean
        Dim sv As SheetView = sprList.ActiveSheet

        ' A column index at or past the active sheet's column count gives False before Tag is
        ' read.
        If sv.Columns.Count <= column Then Return False

        Dim tagValue As String = sv.Columns(column).Tag.ToString()

        Select Case tagValue
            Case "낙상", "욕창", "통증", "폐렴", "MMSE", "GDS", "CDR", "PRN", "인슐린", "화재대피유형",
                 "pState1", "pState2", "pState3", "pState4", "pState5",
                 "pState6", "pState7", "pState8", "pState9", "pState10",
                 "약", "주사", "물리", "처치", "검사", "방사", "인슐린처방", "변경", "셀프",
                "한방", "투약", "시술"
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Acts only when the active sheet's name contains one of six list names; other sheets are left
    ''' alone.
    ''' </summary>
    Private Sub pStateColumnDisPlay()
        Dim sp As SheetView = sprList.ActiveSheet

        If sp.SheetName.Contains("LIST") = True OrElse sp.SheetName.Contains("진료입원") = True OrElse sp.SheetName.Contains("CONSULT") = True OrElse sp.SheetName.Contains("퇴원예정환자") = True OrElse sp.SheetName.Contains("퇴원완료환자") = True OrElse sp.SheetName.Contains("DC리스트") = True Then
            ' cnt is the highest index of PStateArr. With 11 entries cnt is 10, and pState7 to
            ' pState10 are each hidden only where their entry is Nothing; with 7 entries cnt is 6
            ' and all four are hidden.
            Dim cnt As Integer = modCommon.BaseListR.PStateArr.Count - 1
            If cnt = 10 Then
                If modCommon.BaseListR.PStateArr(7) = Nothing Then sp.Columns("pState7").Visible = False
                If modCommon.BaseListR.PStateArr(8) = Nothing Then sp.Columns("pState8").Visible = False
                If modCommon.BaseListR.PStateArr(9) = Nothing Then sp.Columns("pState9").Visible = False
                If modCommon.BaseListR.PStateArr(10) = Nothing Then sp.Columns("pState10").Visible = False
            Else
                sp.Columns("pState7").Visible = False
                sp.Columns("pState8").Visible = False
                sp.Columns("pState9").Visible = False
                sp.Columns("pState10").Visible = False
            End If

        End If
    End Sub


    ''' <summary>
    ''' Only the 진료외래 sheet is in the array, so this just ties its 건강검진 column to 검진사용, as
    ''' SheetsColumnsVisible also does.
    ''' </summary>
    Private Sub GumJinDisplay()
        Dim SheetNames() As String = {"진료외래"}
        Dim arrLength As Integer = SheetNames.Length
        Dim i As Integer
        Dim SheetName As String

        For i = 0 To arrLength - 1
            SheetName = SheetNames(i)
            With sprList.Sheets(SheetName)

                If modCommon.BaseListR.검진실.검진사용 Then
                    .Columns("건강검진").Visible = True

                Else
                    .Columns("건강검진").Visible = False
                End If
            End With
        Next

    End Sub

    ''' <summary>
    ''' 수술일자 and POD on the LIST, 진료입원 and DC리스트 sheets are shown or hidden together by the one ward
    ''' setting 수술일자표시.
    ''' </summary>
    Private Sub SusulYmdDisplay()
        Dim SheetNames() As String = {"LIST", "진료입원", "DC리스트"}
        Dim arrLength As Integer = SheetNames.Length
        Dim i As Integer
        Dim SheetName As String


        For i = 0 To arrLength - 1
            SheetName = SheetNames(i)

            With sprList.Sheets(SheetName)
                .Columns("수술일자").Visible = modCommon.BaseListR.병동.수술일자표시
                .Columns("POD").Visible = modCommon.BaseListR.병동.수술일자표시
            End With
        Next
    End Sub


    '2019-10-10
    Private Sub pStateLoad()
        ' Each of these six sheets gets its own CommonFormColumnUpdater, and the three column
        ' steps run on it in this order.
        Dim sheetNames As String() = {"LIST", "진료입원", "CONSULT", "퇴원예정환자", "퇴원완료환자", "DC리스트"}
        Dim updater As CommonFormColumnUpdater = Nothing

        For i = 0 To sheetNames.Length - 1

            Dim SheetName As String = sheetNames(i)

            ' Every updater is built from the one made for the previous sheet; for the first sheet
            ' that argument is Nothing.
            updater = New CommonFormColumnUpdater(updater)
            updater.Owner = Me
            updater.Sheet = sprList.Sheets(SheetName)

            Dim collapseColumns As New RowAction(AddressOf updater.CollapseUnusedFormColumns)
            Dim setTitles As New RowAction(AddressOf updater.SetColumnHeaderTitles)
            Dim applyPState As New RowAction(AddressOf updater.ApplyPStateColumns)

            ' Unused columns are collapsed first, then header titles are set, then the pState
            ' columns are applied.
            collapseColumns.Invoke()
            setTitles.Invoke()
            applyPState.Invoke()
        Next
    End Sub
    '2019-10-10-end

    Private Sub SheetsColumnsVisible()
        ' The three optometry columns need UseOptometry, and 안과검사 also needs the patient-link
        ' option; 구분 follows whether reception categories are in use.
        With sprList.Sheets("진료외래") '0114
            .Columns("검사항목").Visible = UseOptometry
            .Columns("검사여부").Visible = UseOptometry
            .Columns("안과검사").Visible = UseOptometry AndAlso modCommon.BaseListR.검안실.안과검사환자연동
            .Columns("구분").Visible = modCommon.BaseListR.접수실.접수구분.사용
            .Columns("건강검진").Visible = modCommon.BaseListR.검진실.검진사용
        End With

        With sprList.Sheets("검안실")
            .Columns("안과검사").Visible = UseOptometry AndAlso modCommon.BaseListR.검안실.안과검사환자연동
            .Columns("구분").Visible = modCommon.BaseListR.접수실.접수구분.사용
        End With
    End Sub

    ''' <summary>
    ''' Column visibility and the pState setup are finished before columns are frozen and before
    ''' either timer starts.
    ''' </summary>
    Private Sub frmJdIb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SheetsColumnsVisible()

        pStateLoad()

        '//Frozen - 병동등록에서 나이까지 고정
        FrozenColumns()

        Timer1.Start()

        TimerStay.Start()

        ' FormLoadChk becomes True only once every load step has run.
        FormLoadChk = True
    End Sub

    ''' <summary>
    ''' Freezes every column up to and including 나이. Index + 1 turns an index into a count: 나이 at
    ''' index 4 gives 5 frozen columns. Strings.Right takes the last three characters, so "진료실" and
    ''' "한방진료실" both qualify.
    ''' </summary>
    Private Sub FrozenColumns()
        If PgName = "병동등록" AndAlso modCommon.WSREC.NewByEntry = "Y" Then
            With sprList.Sheets("LIST")
                .FrozenColumnCount = .Columns("나이").Index + 1
            End With
        ElseIf Strings.Right(PgName, 3) = "진료실" AndAlso modCommon.WSREC.NewJinchal = "Y" Then
            With sprList.Sheets("진료입원")
                .FrozenColumnCount = .Columns("나이").Index + 1
            End With
        End If

    End Sub

#Region "초기화[한번만 실행:Tab_Display - Public_Sub, Tab_Main_SelectedTabChanged, 상태체크값]"

    ''' <summary>
    ''' Delegates straight to Tab_Display.
    ''' </summary>
    Public Sub Environment_Setting()
        Tab_Display()
    End Sub

    ''' <summary>Choosing another tab lists its patients (the rows' place is not kept across tabs).</summary>
    Private Sub Tab_Main_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles Tab_Main.SelectedTabChanged
        ' _isTabChanged is True only while mSearch runs for this tab change.
        _isTabChanged = True
        mSearch()
        _isTabChanged = False
    End Sub

    Public Sub Tab_Display() '초기화 - 1. Public_Sub
        ' The ten arguments map by position onto Tab_Item0 to tab_item9. An empty string hides
        ' that tab; any other text shows it and becomes its upper-cased Tag, so "List" becomes
        ' "LIST".
        Dim DisplaySetting As New TenArgAction(Of String, String, String, String, String, String, String, String, String, String)(
            Sub(Tab0 As String, Tab1 As String, Tab2 As String, Tab3 As String, Tab4 As String, Tab5 As String, Tab6 As String, Tab7 As String, Tab8 As String, Tab9 As String)
                Dim tabStr() As String = {Tab0, Tab1, Tab2, Tab3, Tab4, Tab5, Tab6, Tab7, Tab8, Tab9}
                Dim tabItems() As DevComponents.DotNetBar.TabItem = {Tab_Item0, Tab_Item1, Tab_Item2, Tab_Item3, Tab_Item4, Tab_Item5, Tab_Item6, Tab_Item7, Tab_Item8, tab_item9}

                Dim i As Integer = 0
                ' The loop runs exactly ten times, with i from 0 to 9.
                Do
                    If tabStr(i) = "" Then
                        tabItems(i).Visible = False
                    Else
                        tabItems(i).Visible = True
                        tabItems(i).Tag = UCase(tabStr(i))
                    End If

                    i += 1
                Loop While i <= 9
            End Sub)
        ' Without optometry this is empty, so the tab in the 검안실 slot is hidden while the other
        ' tabs keep their places.
        Dim OptometeUse As String = If(UseOptometry = True, "검안실", "")

        ' For a PgName not matched here no tab is changed, but SheetDisplay still runs at the end.
        Select Case PgName
            Case "병동등록"
                ' Setup153 "Y" adds the Pickup, Acting and End tabs in slots 2 to 4. When 병동부터퇴원진행
                ' is set, the 퇴원예정환자 tab is left out.
                Select Case modCommon.WSREC.Setup153
                    Case "Y"
                        If modCommon.BaseListR.병동.병동퇴원 Then
                            If modCommon.BaseListR.병동.병동부터퇴원진행 = True Then
                                DisplaySetting.Invoke("List", "Consult", "Pickup", "Acting", "End", "퇴원완료환자", "DC리스트", "", "", "")
                            Else
                                DisplaySetting.Invoke("List", "Consult", "Pickup", "Acting", "End", "퇴원예정환자", "퇴원완료환자", "DC리스트", "", "")
                            End If
                        Else
                            DisplaySetting.Invoke("List", "Consult", "Pickup", "Acting", "End", "퇴원예정환자", "DC리스트", "", "", "")
                        End If
                    Case Else
                        If modCommon.BaseListR.병동.병동퇴원 Then
                            If modCommon.BaseListR.병동.병동부터퇴원진행 = True Then
                                DisplaySetting.Invoke("List", "Consult", "", "", "", "퇴원완료환자", "", "", "", "")
                            Else
                                DisplaySetting.Invoke("List", "Consult", "", "", "", "퇴원예정환자", "퇴원완료환자", "", "", "")
                            End If
                        Else
                            DisplaySetting.Invoke("List", "Consult", "", "", "", "퇴원예정환자", "", "", "", "")
                        End If
                End Select
            ' The tab strip is hidden, only List is given text, and both the tab index and the
            ' active sheet are forced to the list.
            Case "병동기록지"
                Tab_Main.Visible = False
                DisplaySetting.Invoke("List", "", "", "", "", "", "", "", "", "")
                Tab_Main.SelectedTabIndex = 0
                sprList.ActiveSheet = sprList.Sheets("LIST")
            ' When Weibgu is "1", the last slot depends on the page: 입원대기 for 진료실 and 퇴원예정환자 for
            ' 수납등록.
            Case "수납등록", "진료실"
                '2020. 09. 07 호출
                If Public_Main.Weibgu = "1" Then
                    DisplaySetting.Invoke("진료", "전체", "완료", "Consult", OptometeUse, "검사실", "방사선실", "물리치료실", "수술예약", If(PgName = "진료실", "입원대기", "퇴원예정환자"))
                Else
                    If IsSunap Then
                        ' Here 검안실 moves to slot 3, one place earlier than in the Weibgu "1"
                        ' layout, and 건강검진 fills slot 8 only when 검진사용 is set.
                        DisplaySetting.Invoke("수납", "전체", "완료", OptometeUse, "검사실", "방사선실", "물리치료실", "수술예약", If(modCommon.BaseListR.검진실.검진사용, "건강검진", ""), "")
                    Else
                        DisplaySetting.Invoke("진료", "전체", "완료", OptometeUse, "검사실", "방사선실", "물리치료실", "수술예약", If(modCommon.BaseListR.검진실.검진사용, "건강검진", ""), "")
                    End If

                End If
            Case "처방등록", "한방처방등록"
                If Public_Main.Weibgu = "1" Then
                    ' The six billing tabs are the same for both Weibgu values; the 선택환자 tab is
                    ' added only when Weibgu is not "1".
                    DisplaySetting.Invoke("보험", "의급", "일반", "자보", "산재", "100%", "", "", "", "")
                Else
                    DisplaySetting.Invoke("보험", "의급", "일반", "자보", "산재", "100%", "선택환자", "", "", "")
                End If
            Case "한방진료실", "한방수납등록"
                ' FitContainer is set before any tab is chosen; a Weibgu other than "1" or "2"
                ' sets no tabs.
                Tab_Main.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FitContainer
                '2020. 09. 07 호출
                If Public_Main.Weibgu = "1" Then
                    DisplaySetting.Invoke("진료", "전체", "완료", "Consult", "", "", "", "", "", If(PgName = "한방진료실", "입원대기", ""))
                ElseIf Public_Main.Weibgu = "2" Then '수납
                    If IsSunap Then
                        DisplaySetting.Invoke("수납", "전체", "완료", "", "", "", "", "", "", "")
                    Else
                        DisplaySetting.Invoke("진료", "전체", "완료", "", "", "", "", "", "", "")
                    End If
                End If
        End Select

        ' Runs for every PgName, once the tabs are set.
        SheetDisplay() '초기화 - 3.
    End Sub
#End Region
End Class
