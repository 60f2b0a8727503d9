' Holds data carriers for input and saving, a member lookup query, and a presenter that runs a
' batch screen for adding chamgo entries to many patients at once. The presenter subscribes to
' view events. A search loads models for the chosen month, attaches each patient's previous-month
' and current entries, then shows a filtered copy. The input and repeat actions gather the
' selected rows and pass them to Save. Save writes a Jc record and a matching Dd row for each
' patient, commits, and then runs the search again. _bcList is the state shared between search and
' display, and display only filters a copy of it.
Imports System.ComponentModel.DataAnnotations
Imports cspModCommon
Imports cspVarSetup
Imports cspCalculateStructure
Imports Newtonsoft.Json

''' <summary>
''' Flat row of input values; HerbsRx carries a nested model alongside the scalar fields.
''' </summary>
Public Class InputDataDto
    Property Row As Integer
    Property YsCode As String
    Property Myung As String
    Property Ilto As Single
    Property Haesu As Integer
    Property Chongto As Integer '가산치료 
    Property Gu As String
    Property HCode As String
    Property MCode As String
    Property Danga As Double
    Property Kumak As Double
    Property MIlto As Integer '최대일수
    Property Yakgu As String '약구분
    Property Send As String
    Property bCode As String
    Property jCode As String
    Property Kind As Char

    Property HerbsRx As HerbsRxModel

End Class
''' <summary>
''' The Required attributes mark Js, Ymd and Jinchal as mandatory for any DataAnnotations validation
''' run on this object.
''' </summary>
Public Class JrSaveDto
    <Required>
    Property Js As clsCalculateStructure.jsRecord() '-->jsrecord 클레스불러오기
    <Required>
    Property Ymd As String
    <Required>
    Property Jinchal As String
    Property Pulv As String
    Property SaveGubun As Integer
    Property DaegiYn As Boolean
    Property NSheet As Integer
    Property WjChamgoIndex As Integer
    Property JrNotUpate As Boolean '-->업데이트를 안되게한다.
    Property WereToIbwon As Boolean '-->입원에서 왔다.
    Property JdTabTag As String


End Class

Public Class Member
    Property Id As String
    Property Name As String

    ''' <summary>
    ''' Returns the id and name of every member whose user_bu is '11', ordered by name, read through
    ''' the shared connection from modCommon.
    ''' </summary>
    Public Shared Function GetNurses() As List(Of Member)
        Dim sql As String = "
SELECT user_id, user_name FROM member
WHERE user_bu = '11' 
ORDER BY user_name "

        Dim fList As New List(Of Member)

        Using reader As MySql.Data.MySqlClient.MySqlDataReader = modCommon.MyReader(modCommon.DbConnection, sql, modCommon.WSREC.DBDir)
            While reader.Read
                Dim t As New Member With {
                    .Id = reader("user_id"),
                    .Name = Trim(reader("user_name") & "")
               }

                fList.Add(t)
            End While

        End Using
        Return fList
    End Function

End Class

Public Class BatchChamgoPresenter

    Private ReadOnly _view As IBatchChamgo
    Private ReadOnly _mUsrR As cspVarSetup.clsVarSetup.userRecord
    ''' <summary>
    ''' Result of the last search; it stays Nothing until OnSearched runs, and DisplayList relies on
    ''' that to clear the view.
    ''' </summary>
    Private _bcList As List(Of BatchChamgoModel)
    ''' <summary>
    ''' Replaced for every row in Save, because the Dd table, and so the executor, depends on each
    ''' patient's chart and hanbang setting.
    ''' </summary>
    Private _ddExecutor As DdRepository.IExecutor

    Private ReadOnly Property SearchDate As Date
        Get
            Return _view.SearchDate
        End Get
    End Property
    Private ReadOnly Property ChamgoAdd As IChamgoAdd
        Get
            Return _view.ChamgoAdd
        End Get
    End Property

    Private Sub Initialize()
        AddComboBoxes()
        _view.SearchDate = System.DateTime.Now
    End Sub
    Private Sub AddEvents()
        AddHandler _view.OnSearched, AddressOf OnSearched
        AddHandler _view.OnMyungseCodeChanged, AddressOf OnMyungseCodeChanged
        AddHandler _view.OnInputClicked, AddressOf OnInputClicked
        AddHandler _view.OnRepeatClicked, AddressOf OnRepeatClicked
        AddHandler _view.OnOneChartSelected, AddressOf OnOneChartSelected
        AddHandler _view.OnSearchTextChanged, AddressOf OnSearchTextChanged
    End Sub

    Private Sub OnSearchTextChanged()
        DisplayList()
    End Sub

    Private Sub OnOneChartSelected(rowData As BatchChamgoRowData)
        ChamgoAdd.LoadData(rowData)

    End Sub

    Private Sub Save(datas As List(Of BatchChamgoRowData), tp As (ChamgoCode As String, Chamgo As String))
        ' Declining the confirmation abandons the whole batch, not just one row.
        If SaveValidation.AgreeToSaveChamgo = False Then Exit Sub
        Dim mDdTable As String
        ' Advances the view's progress once per selected row and is disposed when the loop ends.
        Using mp = New ProgressManagement(datas.Count, AddressOf _view.OnProgress)
            For Each bc In datas
                mp.Progress()
                Dim bcm As BatchChamgoModel = bc.Bc
                Dim prevJc = bc.PrevJc

                Dim jcr = New JcRepository(bcm.Saup)
                Dim 항목코드 As String = ""
                Dim jcm = New JcModel With {
                    .Saup = bcm.Saup,
                    .Weibgu = "1",
                    .Chart = bcm.Chart,
                    .Yuhyung = bcm.Yuhyung,
                    .Jinchal = bcm.Jinchal,
                    .Dd = Mid(bcm.StartYmd, 7, 2),
                    .Ymd = bcm.StartYmd,
                    .Dup = 1,
                    .Chgubun = "1",
                    .Spgubun = "1",
                    .Username = _mUsrR.ID
                }

                ' In repeat mode tp is Nothing, so the code and text are copied from the patient's
                ' previous-month entry. The input path guarantees a non-empty code.
                If String.IsNullOrWhiteSpace(tp.ChamgoCode) Then
                    jcm.Spcode = prevJc.Spcode
                    jcm.Chamgo = prevJc.Chamgo
                Else
                    jcm.Spcode = tp.ChamgoCode
                    jcm.Chamgo = tp.Chamgo
                End If

                jcr.SetJcModelDataBySetting(jcm, _view.ChamgoAddType = ChamgoAddType.추가하기)


                jcr.Save(jcm)
                Dim hanbang As Boolean

                ' The saup's kSetup11 flag decides hanbang, which selects both the Dd table name
                ' and the repository flavour.
                If PatientSetupRecords(Val(jcm.Saup)).kSetup11 = "Y" Then
                    hanbang = True
                Else
                    hanbang = False
                End If

                mDdTable = modDataSeek.DDTABLESeek(jcm.Chart, hanbang)
                _ddExecutor = New DdRepository(hanbang).GetExecutor(mDdTable)

                항목코드 = _ddExecutor.GetDdChoJae(jcm)
                ' When no chojae value is found, the row falls back to "1".
                If 항목코드 = "" Then
                    항목코드 = "1"
                End If
                Dim dup As Integer

                ' In add mode the dup comes straight from HistoryMaxDupSeek(True). Otherwise any
                ' existing Dd row with the same keys and code is deleted first, and the new dup is
                ' the max from HistoryMaxDupSeek(False) plus one.
                If _view.ChamgoAddType = ChamgoAddType.추가하기 Then
                    dup = _ddExecutor.HistoryMaxDupSeek(jcm, True)
                Else
                    Dim dd = New DdModel
                    dd.saup = jcm.Saup
                    dd.weibgu = jcm.Weibgu
                    dd.chart = jcm.Chart
                    dd.yuhyung = jcm.Yuhyung
                    dd.jinchal = jcm.Jinchal
                    dd.ymd = jcm.Ymd
                    dd.code = jcm.Spcode
                    _ddExecutor.DeleteDD(dd)
                    dup = _ddExecutor.HistoryMaxDupSeek(jcm, False)
                    dup += 1
                End If

                Dim ddm = New DdModel
                ddm.saup = jcm.Saup
                ddm.weibgu = jcm.Weibgu
                ddm.chart = jcm.Chart
                ddm.yuhyung = jcm.Yuhyung
                ddm.jinchal = jcm.Jinchal
                ' Uses the model's StartYmd directly, the same value already copied into jcm.Ymd.
                ddm.ymd = bcm.StartYmd
                ddm.dup = dup
                ddm.chojae = 항목코드
                ddm.gubun = "A"
                ddm.code = jcm.Spcode
                ddm.myung = jcm.Chamgo
                ddm.seq = "0"
                ddm.mcseq = "0"
                ddm.etc5 = jcm.Indate
                '--> _varset 사용불가
                Call _ddExecutor.AddValues(ddm)
                ' Commit runs once per patient inside the loop, so rows processed before a failure
                ' have already been committed.
                Call _ddExecutor.Commit()

            Next
        End Using

        cspModCommon.modCommon.Msg("저장되었습니다. 확인을 누르시면 다시 조회됩니다.!!", MessageBoxButtons.OK, 1, "")
        ' Searches again so the grid reflects the newly written entries.
        OnSearched()

    End Sub

    Private Sub OnInputClicked()

        Dim datas As List(Of BatchChamgoRowData) = _view.GetSelectedRowDatas(False)
        If datas.Count = 0 Then
            modCommon.Msg("먼저 참고사항을 추가할 환자를 선택하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        Dim tp As (ChamgoCode As String, Chamgo As String) = Nothing

        Dim cp = New clsComPublic
        ' The dialog reports through this callback. If it closes without calling it, tp stays
        ' Nothing, and in VB Nothing = "" is True, so the cancel branch below runs.
        cp.ShowChamgoInput(Sub(tuple) tp = tuple)

        If tp.ChamgoCode = "" Then
            modCommon.Msg("취소되었습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        '저장
        Save(datas, tp)


    End Sub
    Private Sub OnRepeatClicked()

        Dim datas As List(Of BatchChamgoRowData) = _view.GetSelectedRowDatas(True)
        If datas.Count = 0 Then '-->행을 선택하지 않았다가?
            modCommon.Msg("먼저 참고사항을 추가할 환자를 선택하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If modCommon.Msg("전월 참고사항을 일괄 반복 하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then
            Exit Sub
        End If

        ' Passing Nothing leaves both tuple fields empty, which makes Save reuse each patient's
        ' previous-month entry.
        Save(datas, Nothing)


    End Sub
    Private Sub OnMyungseCodeChanged()
        '명세코드에 따라 그리드내용이 달라짐
        DisplayList()
    End Sub
    Private Function GetEndYmd(dte As Date) As String
        ' Builds the last day of the month as yyyyMMdd: the month prefix followed by the day
        ' count, so a 30-day month ends in "30" and a leap-year February ends in "29".
        Return $"{dte:yyyyMM}{Date.DaysInMonth(dte.Year, dte.Month):00}"
    End Function
    Private Sub OnSearched()
        ' The previous calendar month relative to the search date, spanning day 01 to its last
        ' day.
        Dim prevDate = SearchDate.AddMonths(-1)
        Dim prevStartYmd = $"{prevDate:yyyyMM}01"

        Dim prevEndYmd = GetEndYmd(prevDate)

        _bcList = BatchChamgoRepository.GetModels(SearchDate.Year, SearchDate.Month)

        Using mp = New cspModCommon.ProgressManagement(_bcList.Count, AddressOf _view.OnProgress)
            For Each bc In _bcList
                mp.Progress()
                Dim jcr = New JcRepository(bc.Saup)
                Dim prevJcs = jcr.GetMChamgos(prevStartYmd, prevEndYmd, bc.Chart, "1", bc.Yuhyung, "", True)
                ' When the model has no EndYmd, the range ends at the last day of StartYmd's
                ' month.
                Dim jcs = jcr.GetMChamgos(bc.StartYmd, If(bc.EndYmd = "", GetEndYmd(getDate(bc.StartYmd, Date.MinValue)), bc.EndYmd), bc.Chart, "1", bc.Yuhyung, bc.Jinchal, False)
                ' Previous-month and current entries go into the same JcDict, told apart by the
                ' flag.
                bc.AddJcDict(prevJcs, True)
                bc.AddJcDict(jcs, False)
            Next
        End Using


        DisplayList()

    End Sub

    Private Sub DisplayList()
        If _bcList Is Nothing Then
            _view.Clear()
            Exit Sub
        End If

        ' A JSON round-trip builds new model objects, so the filters below, which replace JcDict,
        ' never alter _bcList. Changing the code combo or search text therefore always starts
        ' again from the full search result.
        Dim json = JsonConvert.SerializeObject(_bcList)
        Dim bcms = CType(JsonConvert.DeserializeObject(json, GetType(List(Of BatchChamgoModel))), List(Of BatchChamgoModel))

        If _view.SearchText <> "" Then

            bcms = bcms.FindAll(Function(x)
                                    ' The chart is matched against the NumFormat form of the text,
                                    ' while the name is matched against the raw text, ignoring
                                    ' case.
                                    Dim modifiedText = modCommon.NumFormat(_view.SearchText)
                                    Return x.Chart.IndexOf(modifiedText) > -1 OrElse
                                        x.SuName.IndexOf(_view.SearchText, StringComparison.OrdinalIgnoreCase) > -1
                                End Function)
        End If
        If String.IsNullOrWhiteSpace(_view.MyungseCode) = False Then
            bcms = bcms?.FindAll(Function(x)
                                     ' Keeps only the JcDict entries whose Spcode equals the
                                     ' selected code, and drops patients left with none.
                                     x.JcDict = x.JcDict.Values.ToList.FindAll(Function(vTp) vTp.Item1?.Spcode = _view.MyungseCode).ToDictionary(Function(x1) x1.Item1?.Spcode, Function(x2) (x2.Item1, x2.Item2))
                                     Return x.JcDict.Count > 0
                                 End Function)

        End If

        _view.DisplayList(bcms)
    End Sub


    Private Sub AddComboBoxes()
        _view.AddComboBoxMyungse()
        _view.AddComboBoxAddType()
    End Sub

    ''' <summary>
    ''' ChamgoAdd is initialised before the combos and the date are set, and event handlers are
    ''' attached last. Nothing is listed until the first search.
    ''' </summary>
    Public Sub New(view As IBatchChamgo, mUsrR As cspVarSetup.clsVarSetup.userRecord)
        _view = view
        _mUsrR = mUsrR
        ChamgoAdd.Initialize(mUsrR)
        Initialize()
        AddEvents()
    End Sub

End Class
