Imports cspModCommon
Imports cspVarSetup

''' <summary>
''' Handles the IChamgoAdd view. OnDataLoaded must run before save, delete or listing does anything,
''' because it creates _jc; DisplayList returns early while _jc is Nothing.
''' </summary>
Public Class ChamgoAddPresenter
    ReadOnly _view As IChamgoAdd
    ReadOnly _mUsrR As clsVarSetup.userRecord

    ''' <summary>
    ''' _jc holds the patient and visit key fields used as a template. Saves work on a clone, so _jc
    ''' itself stays unchanged.
    ''' </summary>
    Dim _jc As JcModel
    ''' <summary>
    ''' _ddExecutor is replaced on every loop pass, because the dd table depends on the chart and
    ''' the site's setup.
    ''' </summary>
    Dim _ddExecutor As DdRepository.IExecutor

    Private ReadOnly Property SearchDate As Date
        Get
            Return _view.SearchDate
        End Get
    End Property

    Private Sub AddEvents()
        AddHandler _view.OnSearchDateChanged, AddressOf OnSearchDateChanged
        AddHandler _view.OnSave, AddressOf OnSave
        AddHandler _view.OnDelete, AddressOf OnDelete
        AddHandler _view.OnDataLoaded, AddressOf OnDataLoaded
    End Sub

    ''' <summary>
    ''' Fills the template with fixed values: Weibgu "1", Dup 1, Chgubun and Spgubun "1". It then
    ''' moves the search date to the start date, with Date.MinValue as the getDate fallback, and
    ''' refreshes the list.
    ''' </summary>
    Private Sub OnDataLoaded(bc As BatchChamgoModel)
        _jc = New JcModel With {
            .Saup = bc.Saup,
            .Weibgu = "1",
            .Chart = bc.Chart,
            .Yuhyung = bc.Yuhyung,
            .Jinchal = bc.Jinchal,
            .Dup = 1,
            .Chgubun = "1",
            .Spgubun = "1",
            .Username = _mUsrR.ID
        }
        _view.SearchDate = modCommon.getDate(bc.StartYmd, Date.MinValue)
        _view.Chart = bc.Chart
        _view.SuName = bc.SuName
        _view.Sex = bc.Sex
        _view.Birthday = bc.Birthday
        _view.Yuhyung = bc.Yuhyung
        _view.Jinchal = $"{bc.Jinchal} {bc.JinchalMyung}"
        DisplayList()
    End Sub

    ''' <summary>
    ''' The checks run in order, and the first failure shows its message and stops the save. The
    ''' last step is the SaveValidation.AgreeToSaveChamgo confirmation.
    ''' </summary>
    Private Function ValidSave(dates As List(Of Date)) As Boolean
        If dates.Count = 0 Then
            modCommon.Msg("일자를 선택하세요!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        If _view.MyungseCode = "" Then
            modCommon.Msg("명세서 참고사항 코드를 선택하세요.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        If _view.Chamgo = "" Then
            modCommon.Msg("명세서 참고사항 내용을 입력하세요.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        If SaveValidation.AgreeToSaveChamgo = False Then
            Return False
        End If

        Return True
    End Function

    Private Sub OnSave(dates As List(Of Date))
        Dim mToChojaeDanui As String = ""

        If ValidSave(dates) = False Then Return

        Dim jcr As New JcRepository(_jc.Saup)
        ' One clone is reused for every date, and its Ymd, Dd and Chamgo are overwritten on each
        ' pass.
        Dim origin = _jc.Clone()
        origin.Spcode = _view.MyungseCode

        For Each mDate In dates
            origin.Ymd = $"{mDate:yyyyMMdd}"
            origin.Dd = $"{mDate:dd}"
            origin.Chamgo = _view.Chamgo

            ' The flag is True only when the view's batch type is 추가하기.
            jcr.SetJcModelDataBySetting(origin, _view.BatchAddType = ChamgoAddType.추가하기)
            jcr.Save(origin)

            ' kSetup11 "Y" in the patient setup of _jc.Saup selects the focus-group dd table and
            ' repository.
            Dim mIsFocusGroup As Boolean
            If PatientSetupRecords(Val(_jc.Saup)).kSetup11 = "Y" Then
                mIsFocusGroup = True
            Else
                mIsFocusGroup = False
            End If
            Dim mTbl = modDataSeek.DDTABLESeek(origin.Chart, mIsFocusGroup)

            Dim mDdRepository = New DdRepository(mIsFocusGroup)
            _ddExecutor = mDdRepository.GetExecutor(mTbl)

            mToChojaeDanui = _ddExecutor.GetDdChoJae(origin)
            ' An empty chojae from dd falls back to "1".
            If mToChojaeDanui = "" Then mToChojaeDanui = "1"


            Dim dup As Integer
            ' In 추가하기 mode, HistoryMaxDupSeek(origin, True) is used as is. Otherwise, dd rows with
            ' the same key and code are deleted first, and the new dup is
            ' HistoryMaxDupSeek(origin, False) plus one; for example, a result of 2 gives dup 3.
            If _view.BatchAddType = ChamgoAddType.추가하기 Then
                dup = _ddExecutor.HistoryMaxDupSeek(origin, True)
            Else
                Dim cond As New DdModel() With {
                            .saup = origin.Saup,
                            .weibgu = origin.Weibgu,
                            .chart = origin.Chart,
                            .yuhyung = origin.Yuhyung,
                            .jinchal = origin.Jinchal,
                            .ymd = origin.Ymd,
                            .code = origin.Spcode
                        }
                _ddExecutor.DeleteDD(cond)
                dup = _ddExecutor.HistoryMaxDupSeek(origin, False)
                dup = dup + 1
            End If

            ' The new dd row has gubun "A", seq and mcseq "0", the code and text of the chamgo,
            ' and etc5 set to origin.Indate.
            Dim aModel As New DdModel() With {
                    .saup = origin.Saup,
                    .weibgu = origin.Weibgu,
                    .chart = origin.Chart,
                    .yuhyung = origin.Yuhyung,
                    .jinchal = origin.Jinchal,
                    .ymd = origin.Ymd,
                    .dup = dup,
                    .chojae = mToChojaeDanui,
                    .gubun = "A",
                    .code = origin.Spcode,
                    .myung = origin.Chamgo,
                    .seq = "0",
                    .mcseq = "0",
                    .etc5 = origin.Indate
                }
            _ddExecutor.AddValues(aModel)
            ' Commit runs once per date inside the loop. If a later date fails, the dates already
            ' committed stay written.
            _ddExecutor.Commit()
        Next
        modCommon.Msg("저장되었습니다. !!", MessageBoxButtons.OK, 1, "")
        DisplayList()
    End Sub

    Private Function ValidDelete(jcList As List(Of JcModel)) As Boolean
        If jcList.Count = 0 Then
            modCommon.Msg("선택된 삭제할 데이터가 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Rows are deleted through a JcRepository built for _jc.Saup. The dd table is chosen from each
    ''' row's own Saup, and its dd rows are removed by key fields and Spcode.
    ''' </summary>
    Private Sub OnDelete(jcList As List(Of JcModel))
        If ValidDelete(jcList) = False Then Return
        If modCommon.Msg("선택된 데이터들을 삭제하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then Return

        Dim jcr As New JcRepository(_jc.Saup)
        For Each mJc In jcList
            jcr.Delete(mJc)

            Dim mIsFocusGroup As Boolean
            If PatientSetupRecords(Val(mJc.Saup)).kSetup11 = "Y" Then
                mIsFocusGroup = True
            Else
                mIsFocusGroup = False
            End If
            Dim mTbl As String = DDTABLESeek(mJc.Chart, mIsFocusGroup)
            Dim mDdRepository = New DdRepository(mIsFocusGroup)
            _ddExecutor = mDdRepository.GetExecutor(mTbl)

            Dim aModel As New DdModel() With {
                    .saup = mJc.Saup,
                    .weibgu = mJc.Weibgu,
                    .chart = mJc.Chart,
                    .yuhyung = mJc.Yuhyung,
                    .jinchal = mJc.Jinchal,
                    .ymd = mJc.Ymd,
                    .code = mJc.Spcode
                }
            _ddExecutor.DeleteDD(aModel)
        Next
        modCommon.Msg("삭제되었습니다. !!", MessageBoxButtons.OK, 1, "")
        DisplayList()
    End Sub

    Private Sub OnSearchDateChanged()
        DisplayList()
    End Sub

    ''' <summary>
    ''' Produces one dictionary entry per day of the search month, for example 30 keys for a 30-day
    ''' month. Days with no chamgo get an empty sequence, because a Lookup returns empty for a
    ''' missing key.
    ''' </summary>
    Private Sub DisplayList()
        If _jc Is Nothing Then Return
        Dim startDate = New Date(SearchDate.Year, SearchDate.Month, 1)
        Dim endDate = New Date(SearchDate.Year, SearchDate.Month, Date.DaysInMonth(SearchDate.Year, SearchDate.Month))

        Dim chamgos = New JcRepository(_jc.Saup).GetMChamgos($"{startDate:yyyyMMdd}", $"{endDate:yyyyMMdd}", _jc.Chart, "1", _jc.Yuhyung, _jc.Jinchal, False, True)
        Dim byYmd = chamgos.ToLookup(Function(x) x.Ymd)
        Dim dic = New Dictionary(Of Date, IEnumerable(Of JcModel))

        ' yyyyMMdd strings sort in date order, so the string comparison walks every day up to
        ' endDate.
        While startDate.ToString("yyyyMMdd") <= endDate.ToString("yyyyMMdd")
            dic(startDate) = byYmd(startDate.ToString("yyyyMMdd"))
            startDate = startDate.AddDays(1)
        End While

        _view.DisplayList(dic)
    End Sub

    Private Sub AddComboBoxes()
        _view.AddComboBoxBatchAdd()
    End Sub

    ''' <summary>
    ''' Combo boxes are filled before the event handlers are attached.
    ''' </summary>
    Sub New(view As IChamgoAdd, mUsrR As clsVarSetup.userRecord)
        _view = view
        _mUsrR = mUsrR
        AddComboBoxes()
        AddEvents()
    End Sub

End Class
