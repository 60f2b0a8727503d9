' Loads a patient's meal-service history into a FarPoint Spread grid and supports toggling display
' columns and save prompts. foodList stores the chart, date range and user, fills the header
' controls and calls FoodLoad. FoodLoad fetches one BesikListModel per row and hands each to
' SetSpreadFoodListFromModel. That method writes the breakfast, lunch, dinner and other meal
' columns by pairing kind letters with Korean column-name prefixes. Row colouring is driven by a
' BesikCodeData.Display object that is rebuilt whenever the row date changes.
Imports cspModCommon.couchData
Imports cspModCommon.KtData
Imports cspModCommon
Imports cspVarSetup
Imports cspModComSpread.modComSpread
Imports FarPoint.Win.Spread
Imports cspModCommon.modCommon
Imports DevComponents.DotNetBar
Partial Public Class frmFoodHistory
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "멤버 프로퍼티 정의"
    ''' <summary>
    ''' Every grid operation in this file targets the first sheet, so the sheet index must stay 0.
    ''' </summary>
    Private ReadOnly Property CurrentSheetView As FarPoint.Win.Spread.SheetView
        Get
            Return sprFoodHistory.Sheets(0)
        End Get
    End Property

    Private _blData As New BesikListData
#End Region

#Region "화면보조정의"
    ''' <summary>
    ''' Shows or hides the total-calorie column and the Gubun/BGubun code columns of all four meals
    ''' together, following the chkDispCode checkbox.
    ''' </summary>
    Private Sub VisibleCodesInSpread()
        Dim vsb As Boolean = chkDispCode.Checked
        CurrentSheetView.Columns("총칼로리").Visible = vsb
        For Each gun As String In {"아침", "점심", "저녁", "기타"}
            For Each colName As String In {"Gubun", "BGubun"}
                CurrentSheetView.Columns(String.Format("{0}{1}", gun, colName)).Visible = vsb
            Next
        Next
    End Sub
#End Region


    Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        SpreadSetCursor(Me)
        ' Runs once at construction so the code columns start in whatever state the checkbox
        ' holds.
        VisibleCodesInSpread() '초기는 보이지 않게..추후 체크박스로 켤수 있도록 
        CurrentSheetView.RowCount = 0 '첫번째 로드 
        sprFoodHistory.ActiveSheetIndex = 0

    End Sub

    ''' <summary>
    ''' In seek-only mode the selection panel is hidden, and cmdExit stops closing the form.
    ''' </summary>
    Public Sub firstSetting(Optional ByVal tonlySeek As Boolean = False)
        onlySeek = tonlySeek
        If onlySeek Then
            Me.panSelect.Visible = False
        Else
            Me.panSelect.Visible = True
        End If
    End Sub


    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        If onlySeek Then Exit Sub
        Me.Close()
    End Sub

    Private Sub frmFoodHistory_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    '데이타 패치 후 display cell에 시간을 뿌리기 위한 딕셔너리 
    Public Function FoodTimeSeek() As Dictionary(Of String, String)
        ' Fetches the four time rows (kt codes 2701–2704), which are then matched by the short
        ' codes "01" to "04".
        Dim fc As List(Of KtModel) = GetList("kt_code, kt_myung", "AND kt_code IN ('2701', '2702', '2703', '2704') ", False)
        Dim getTime = Function(x As String) As String
                          If x?.Length = 4 Then
                              Return String.Format("{0}:{1}", Strings.Left(x, 2), Mid(x, 3, 2))
                          Else
                              Return Nothing
                          End If
                      End Function

        Dim rtn As New Dictionary(Of String, String)
        Dim codes As String() = {"01", "02", "03", "04"}
        Dim colNames As String() = {"b", "l", "d", "k"}
        ' Builds a map from kind letter to time text, pairing codes and letters by position:
        ' "01"→b, "02"→l, "03"→d, "04"→k.
        For i As Integer = 0 To 3
            Dim tcode As String = codes(i)
            Dim colName = colNames(i)
            Dim kt As KtModel = fc.Find(Function(x) x.code = tcode)
            ' A four-character time is reformatted with the "00:00" pattern; this edits the
            ' fetched KtModel in place before it is stored.
            If Len(kt.myung) = 4 Then kt.myung = sFormat(kt.myung, "00:00")
            rtn.Add(colName, kt.myung)
        Next
        Return rtn
    End Function


    ''' <summary>
    ''' Val strips the input to a number and the "0000-00-00" mask inserts dashes into an
    ''' eight-digit yyyymmdd value; anything that is not a valid date falls back to the current
    ''' time.
    ''' </summary>
    Private Function StrToDate(ByVal Ymd As String) As Date
        If IsDate(Format(Val(Ymd), "0000-00-00")) Then
            StrToDate = Format(Val(Ymd), "0000-00-00")
        Else
            StrToDate = Now
        End If
    End Function

    '타임디스플레이 관련해서 추가 
    Public Sub foodList(ByVal sChart As String, ByVal sSymd As String, ByVal sEymd As String, ByVal cUser As clsVarSetup.userRecord, _
                                Optional ByVal sSaup As String = "", Optional ByVal sIbYmd As String = "", Optional ByVal sSuname As String = "", Optional ByVal sSex As String = "", Optional ByVal sNai As String = "")

        Chart = sChart
        Symd = sSymd
        Eymd = sEymd
        Saup = sSaup
        Suname = sSuname

        dtpSymd.Value = StrToDate(Symd)
        dtpEymd.Value = StrToDate(Eymd)

        ' Val(sNai) prints the age as a number, so a non-numeric age shows as 0.
        lblInfo.Text = "차트: " & Chart & "(" & sSuname & ")   입원일자: " & Format(Val(sIbYmd), "0000-00-00") _
                           & "   성/나이: " & sSex & "/" & Val(sNai)

        fUsrR = cUser

        ' Every field FoodLoad reads (Saup, Chart, Symd, Eymd) is assigned above, so this call has
        ' to come last.
        FoodLoad()

    End Sub

#Region "FoodLoad"

    ''' <summary>
    ''' With topChanged False the grid is cleared and reloaded. With True, the existing rows are
    ''' kept and the new models are appended after them, starting at the old RowCount.
    ''' </summary>
    Public Function FoodLoad(Optional ByVal topChanged As Boolean = False) As Boolean

        Dim sv As FarPoint.Win.Spread.SheetView = sprFoodHistory.Sheets(0)

        If Not topChanged Then sv.RowCount = 0
        Dim blModList As List(Of BesikListModel) = _blData.GetHistoryModels(Saup, Chart, Symd, Eymd, topChanged)

        Dim ro As Integer = sv.RowCount

        sv.RowCount += blModList.Count

        'bcDisp(date별 coluor seek용 클래스 생성, 동일 날짜 셋업후 null로 변경후 재생성 
        Dim ymd As String = ""
        Dim bcDisp As BesikCodeData.Display = Nothing
        For Each blm As BesikListModel In blModList
            ' A Display is created only when the date differs from the previous model's date, so
            ' consecutive rows with the same date share one colour lookup.
            If ymd <> blm.ymd Then bcDisp = New BesikCodeData.Display(blm.ymd)
            ymd = blm.ymd
            SetSpreadFoodListFromModel(bcDisp, blm, ro)
            ro += 1
        Next

        dataLoading = False

        MakeSum()

        Return True

    End Function

    ''' <summary>
    ''' Maps kind letters to the Korean prefixes used in column names, for example "b" becomes "아침",
    ''' giving the column "아침식이". Unknown kinds return "".
    ''' </summary>
    Private Function ConvertKindToText(kind As String) As String
        Select Case kind
            Case "b"
                Return "아침"
            Case "l"
                Return "점심"
            Case "d"
                Return "저녁"
            Case "k"
                Return "기타"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Inverse of ConvertKindToText.
    ''' </summary>
    Private Function ConvertTextToKind(kindText As String) As String
        Select Case kindText
            Case "아침"
                Return "b"
            Case "점심"
                Return "l"
            Case "저녁"
                Return "d"
            Case "기타"
                Return "k"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Fills one row from a model: the date, then for each meal its check flag, time, diet,
    ''' guardian meal, calories, memo and codes, then the therapy fields.
    ''' </summary>
    Private Sub SetSpreadFoodListFromModel(bcDisp As BesikCodeData.Display, bl As BesikListModel, row As Integer)
        Dim sv As FarPoint.Win.Spread.SheetView = sprFoodHistory.Sheets(0)

        Dim timeSeek As Dictionary(Of String, String) = Nothing
        ' Loads the time map used to show a time for checked meals.
        If timeSeek Is Nothing Then timeSeek = FoodTimeSeek() '음식시간 초기 한번 세팅 

        ' The total is blanked only when a Display is passed; otherwise the loop adds onto
        ' whatever value the cell already holds.
        If bcDisp IsNot Nothing Then
            ' 총칼로리 초기화 only disp 초기화
            sv.Cells(row, sv.Columns("총칼로리").Index).Value = ""
        End If


        sv.Cells(row, 0).Value = getDate(bl.ymd, Date.MinValue).ToString("yyyy-MM-dd")

        For Each k As String In {"b", "l", "d", "k"}
            Dim kText = ConvertKindToText(k)

            '체크 필드 
            If bl.chk(k) = "1" Then
                sv.Cells(row, sv.Columns($"{kText}C").Index).Value = True
            End If

            ' The row's date cell keeps the source model in its Tag.
            sv.Cells(row, 0).Tag = bl

            ' A time is shown only for meals whose check flag is "1"; unchecked meals get "".
            sv.Cells(row, sv.Columns($"{kText}시간").Index).Value = If(bl.chk(k) = "1", timeSeek(k), "")
            sv.Cells(row, sv.Columns($"{kText}식이").Index).Value = bl.name(k)
            sv.Cells(row, sv.Columns($"{kText}식이").Index).Tag = bl.name(k)
            sv.Cells(row, sv.Columns($"{kText}보호자").Index).Value = bl.bname(k)
            sv.Cells(row, sv.Columns($"{kText}보호자").Index).Tag = bl.bname(k)
            sv.Cells(row, sv.Columns($"{kText}칼로리").Index).Value = bl.calory(k)
            sv.Cells(row, sv.Columns($"{kText}메모").Index).Value = bl.memo(k)
            CellX(sv, row, $"{kText}Gubun").Value = bl.gubun(k)
            CellX(sv, row, $"{kText}BGubun").Value = bl.bgubun(k)

            ' set code by BcodeData each
            If bcDisp IsNot Nothing Then
                ' Colours the diet and guardian cells by their codes, using the Display for this
                ' row's date.
                BesikCodeData.Display.SetCellBackColor(bcDisp, sv.Cells(row, sv.Columns($"{kText}식이").Index), bl.gubun(k)) '1코드 셋
                BesikCodeData.Display.SetCellBackColor(bcDisp, sv.Cells(row, sv.Columns($"{kText}보호자").Index), bl.bgubun(k)) '1코드 셋
            End If

            '총칼로리
            Dim newKcal As Double = Val(bl.calory(k)) + Val(sv.Cells(row, sv.Columns("총칼로리").Index).Value)
            ' Running sum of the meals: for example 500, 600, 700 and an empty calorie give 1800,
            ' since Val("") is 0.
            sv.Cells(row, sv.Columns("총칼로리").Index).Value = newKcal

        Next

        ' A total of zero is shown as a blank cell instead of 0.
        If sv.Cells(row, sv.Columns("총칼로리").Index).Value = 0 Then sv.Cells(row, sv.Columns("총칼로리").Index).Value = ""
        'therapy 진료
        CellX(sv, row, "치료C").Value = (bl.ycheck = "1")
        '치료사메모
        CellX(sv, row, "치료메모").Value = bl.ymemo
        '처리자
        CellX(sv, row, "치료처리자").Value = bl.yuser
        CellX(sv, row, "blAuto").Value = bl.auto

    End Sub

    ''' <summary>
    ''' Chooses the confirmation text by therapy versus ordinary service and by blChk: "0" asks to
    ''' cancel, anything else asks to complete. Only a confirmed therapy completion also asks for a
    ''' memo, returned through yMemo.
    ''' </summary>
    Private Function MessageOnSave(isTherapy As Boolean, blChk As String, ByRef yMemo As String) As DialogResult


        If isTherapy Then
            If blChk = "0" Then
                Return Msg("치료식영양관리를 취소하시겠습니까?", MessageBoxButtons.YesNo, 2, "")
            Else
                Dim rtn = Msg("치료식영양관리를 처리완료하시겠습니까?", MessageBoxButtons.YesNo, 2, "")
                If rtn = DialogResult.Yes Then
                    yMemo = DevExpress.XtraEditors.XtraInputBox.Show("치료식영양관리 메모", "치료식영양관리 메모를 입력하세요.", "")
                End If

                Return rtn
            End If

        Else
            If blChk = "0" Then
                Return Msg("배식완료된 식이를 취소하시겠습니까?", MessageBoxButtons.YesNo, 2, "")
            Else
                Return Msg("미배식된 식이를 처리완료하시겠습니까?", MessageBoxButtons.YesNo, 2, "")
            End If
        End If

    End Function

    ''' <summary>
    ''' Asks for a therapy memo only when isTherapy is true; otherwise returns Nothing.
    ''' </summary>
    Private Function TherapyMemoInputBox(isTherapy As Boolean) As String


        If isTherapy Then
            Return DevExpress.XtraEditors.XtraInputBox.Show("치료식영양관리 메모", "치료식영양관리 메모를 입력하세요.", "")

        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' A model counts as therapy when any meal whose gubun code starts with "02" also has its check
    ''' flag set to "1".
    ''' </summary>
    Private Function IsTherapyExists(bl As BesikListModel) As Boolean
        Dim keys = From x In bl.gubun Where Strings.Left(x.Value, 2) = "02" Select x.Key

        Return bl.chk.Any(Function(x) keys.Contains(x.Key) And x.Value = "1")

    End Function




#End Region

#Region "Event Control"


#End Region

End Class
