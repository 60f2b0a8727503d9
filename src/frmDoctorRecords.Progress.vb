' Provides the progress-note part of a doctor-records control: it fills a doctor combo, lists a
' patient's past progress notes in the sprHis spread, and loads one day's note into the
' txtProgress rich-text editor. The constructor resolves the shared IProgressNoteSubject,
' subscribes this control as an observer and unsubscribes when the control is disposed. mSearch
' sets ProgGubun, rebuilds the doctor list and then calls ListLoad and FontSettingLoad, while
' mCancel clears the spreads and the editor. _loadingText holds the editor text as last loaded or
' cleared, and IsTextChanged compares against it so that ProgressChartLoad can avoid overwriting
' unsaved typing.
Imports pelnodexModels.Cs2002
Imports pelnodexModCommon
Imports pelnodexModComSpread
Imports pelnodexVarSetup
Imports pelnodexCalculateStructure
Imports DevComponents.DotNetBar.Controls

Partial Public Class frmDoctorRecords
    Inherits System.Windows.Forms.UserControl
    Implements IDoctorRecord
    Implements IProgressNoteObserver

    Private WithEvents cpBackColor As DevComponents.DotNetBar.ColorPickerDropDown

    Dim FormLoadChk As Boolean = False
    ''' <summary>
    ''' Set to True only while SprDisplay_ProgressNote is filling the spread from a reader in
    ''' ProgressRead.
    ''' </summary>
    Dim ProgIng As Boolean = False
    ''' <summary>
    ''' Replaced with a new instance on each GetEymdInProgressRead call, so settings are read again
    ''' every time.
    ''' </summary>
    Private mySet As New My.MySettings

    Public ccHotkey As Integer = 120

    Public ReadOnly Property IsTextChanged As Boolean
        Get
            ' _loadingText is reset in mCancel and in ProgressChartLoad, so this is True only
            ' after the user edits the text that was last loaded.
            Return _loadingText <> txtProgress.Text
        End Get
    End Property

    ''' <param name="text">문자열</param>
    ''' <remarks>txtProgress.Text에 문자열을 추가하고 싶을때 orld.SetText 사용</remarks>
    Public Sub SetText(text As String)
        Dim current = txtProgress.Text

        ' Text that is blank or whitespace only is replaced rather than appended to: with "" and
        ' "B" the result is "B", and with "A" and "B" it is "A", a new line, then "B".
        If Trim(current) = "" Then
            current = text
        Else
            current += vbNewLine & text

        End If

        txtProgress.Text = current
    End Sub

    Public Sub Environment_Setting()
        mCancel()
    End Sub

    Public Sub New()
        ' The service is resolved and subscribed before InitializeComponent, so the observer is
        ' registered before any child controls exist.
        _progressNoteSubject = DirectCast(Bootstrapper.Services.GetService(GetType(IProgressNoteSubject)), IProgressNoteSubject)

        SubscribeObserver()

        ' Pairs the subscription above with an unsubscribe when the control is disposed, so the
        ' subject stops calling this instance after that.
        AddHandler Me.Disposed, Sub(sender, e)
                                    UnsubscribeFromProgressNotes()
                                End Sub
        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        Call SpreadSetCursor(Me)
        dtiYmd.Value = Date.Now
        dtiTime.Value = Date.Now
        txtProgress.LanguageOption = RichTextBoxLanguageOptions.UIFonts
        tabMain.SelectedTabIndex = 0


        ' Every history sheet starts empty. ProgressRead later clears only sheet 0 before it
        ' refills it.
        sprHis.ActiveSheetIndex = 0
        For ii As Integer = 0 To sprHis.Sheets.Count - 1
            sprHis.Sheets(ii).RowCount = 0
        Next

        cmbFontStyle.Items.Clear()
        For Each font As FontFamily In FontFamily.Families
            cmbFontStyle.Items.Add(font.Name)
        Next

        MinusHImage = My.Resources.Minus_mini_H
        MinusSImage = My.Resources.Minus_mini_s
        MinusImage = My.Resources.Minus_mini
        PlusHImage = My.Resources.Plus_mini_H
        PlusSImage = My.Resources.Plus_mini_s
        PlusImage = My.Resources.Plus_mini

        ImeSettingLoad()

        ' Both handlers are attached to the same event, so a single button click in sprHis runs
        ' both of them.
        AddHandler sprHis.ButtonClicked, AddressOf sNode_ButtonClickedEvent
        AddHandler sprHis.ButtonClicked, AddressOf SprNode_ButtonClicked_Desc

        If SettingsBool.진료실_경과기록_설정폰트적용체크박스보이기 Then
            chkSetFont.Visible = True
        Else
            chkSetFont.Visible = False
        End If

        Dim setMyset As New My.MySettings

        ' A stored value of 1 means checked. Any other value leaves the box unchecked.
        If setMyset.Jinchal_경과기록설정폰트적용 = 1 Then
            chkSetFont.Checked = True
        Else
            chkSetFont.Checked = False
        End If
    End Sub

    Private ReadOnly Property CurrentUser As clsVarSetup.userRecord
        Get
            ' Read on each access, so a user change in Public_Main is seen by the next query.
            Return Public_Main.mUsrR
        End Get
    End Property

    Private Shared Function SqlValue(value As String) As String
        ' Nothing becomes an empty string before escaping. Callers place the result inside single
        ' quotes in the SQL text.
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value, ""))
    End Function

    Public Sub mCancel()
        ' Only the date part of Public_Main.Schedule is kept. The time control gets the current
        ' time.
        dtiYmd.Value = Format(Public_Main.Schedule, "yyyy-MM-dd")
        dtiTime.Value = DateTime.Now

        chkImportant.Checked = False

        For ii As Integer = 0 To sprHis.Sheets.Count - 1
            sprHis.Sheets(ii).RowCount = 0
        Next
        sprHisYmd1.Sheets(0).RowCount = 0
        txtProgress.Text = ""
        ' Clearing the snapshot together with the text keeps IsTextChanged False after a cancel.
        _loadingText = ""

        SelectRemember("", 0)
    End Sub

    Public Sub mSearch(tProgGubun As String)
        Dim Jr As clsCalculateStructure.jrRecord = Public_Main.JR
        Dim It As clsCalculateStructure.ittRecord = Public_Main.IT

        ProgGubun = tProgGubun
        ComBoSet_Jinchal(dtiYmd.Value.ToString("yyyyMMdd"))

        ' Users in group "06" see their own doctor entry when the setting is on. If that code is
        ' not in the list, the first entry is used instead. Otherwise the first entry ("00", when
        ' doctors exist) is selected, which replaces any PJINCHAL choice made in ComBoSet_Jinchal.
        If CurrentUser.Bu = "06" AndAlso SettingsBool.진료실_경과기록과거력해당진료실만보이기 Then
            cmbJinchal.SelectedValue = CurrentUser.Jinchal
            If cmbJinchal.SelectedValue = Nothing Then
                cmbJinchal.SelectedIndex = 0
            End If
        Else
            cmbJinchal.SelectedIndex = 0
        End If

        ListLoad(True, False)
        FontSettingLoad()
    End Sub

    Private Sub ComBoSet_Jinchal(Ymd As String)
        ' Lists doctors valid on Ymd, meaning no stop date and a start on or before Ymd, or a stop
        ' date on or after Ymd. Codes are compared as strings against '80', with the >= side used
        ' when HanBang is set.
        Dim qry As String = String.Format("SELECT Distinct doctor_code, doctor_myung FROM doctor 
                WHERE (( doctor_jungji = '' AND doctor_ymd <= @Ymd ) 
                OR ( doctor_jungji <> '' AND doctor_ymd <= @Ymd AND doctor_jungji >= @Ymd )) 
                AND doctor_kwamok  {0}
                ORDER BY doctor_code ASC, doctor_ymd DESC ", If(Public_Main.HanBang, ">= '80' ", "< '80' "))
        Dim doctors = DpQuery(Of Doctor)(DbConnection, qry, New With {Ymd}, "cs2002")
        Dim dpCount As Integer = 0
        Dim dicCodeMyung As New Dictionary(Of String, String)

        For Each tDoc As Doctor In doctors
            ' The "00" entry is added only when the query returns at least one row, so it always
            ' comes first in the list.
            If dpCount = 0 Then
                dicCodeMyung.Add("00", "00 전체")
            End If

            Dim Code = tDoc.Code
            Dim Myung = tDoc.Myung
            ' Rows are ordered by code, and only the first name found for each code is kept.
            If Not dicCodeMyung.Keys.Contains(Code) Then dicCodeMyung.Add(Code, Code & " " & Myung)
            dpCount += 1
        Next

        ' With no doctors the combo is not rebound and keeps whatever data source it had before.
        If doctors.Count > 0 Then
            cmbJinchal.DisplayMember = "Value"
            cmbJinchal.ValueMember = "Key"
            cmbJinchal.DataSource = New BindingSource(dicCodeMyung, Nothing)

            If Public_Main.PJINCHAL <> "" Then
                cmbJinchal.SelectedValue = Public_Main.PJINCHAL

                ' A preset doctor locks the combo only for users whose Bu is not "99" and only
                ' when WSREC.Local is "M".
                If CurrentUser.Bu <> "99" AndAlso Trim(Public_Main.PJINCHAL) <> "" Then
                    If WSREC.Local = "M" Then
                        cmbJinchal.Enabled = False
                    End If
                End If

            Else
                cmbJinchal.SelectedIndex = 0
            End If

            ' Covers a PJINCHAL value that is not in the list, which leaves no selection.
            If cmbJinchal.Items.Count > 0 AndAlso cmbJinchal.SelectedIndex < 0 Then
                cmbJinchal.SelectedIndex = 0

            End If

        End If
    End Sub

    Private Function GetEymdInProgressRead(eYmd As String) As String
        Dim PGNAME As String = Public_Main.PGNAME

        mySet = New My.MySettings
        ' Programs not named in either list return eYmd unchanged. In the receipt and prescription
        ' programs, a valid yyyyMMdd value moves to the last day of its month, so month 02 of a
        ' leap year ends in 29. In the two clinic programs the setting can widen the end to today.
        If PGNAME <> "진료실" AndAlso PGNAME <> "한방진료실" Then
            If PGNAME = "수납등록" OrElse PGNAME = "처방등록" OrElse PGNAME = "한방수납등록" OrElse PGNAME = "한방처방등록" Then

                ' Val and the "0000-00-00" pattern turn the eight digits into a dashed date
                ' string, so IsDate can check the value.
                If IsDate(Format(Val(eYmd), "0000-00-00")) Then
                    Dim year As Integer = Val(Strings.Left(eYmd, 4))
                    Dim month As Integer = Val(Mid(eYmd, 5, 2))

                    eYmd = year & Format(month, "00") & DateTime.DaysInMonth(year, month)
                End If

            End If
        ElseIf mySet.DoctorRecord_HistoryUtillNow Then
            eYmd = DateTime.Now.ToString("yyyyMMdd")
        End If

        Return eYmd
    End Function

    Private Sub ProgressRead(Jr As clsCalculateStructure.jrRecord, It As clsCalculateStructure.ittRecord, Ymd As String, Optional ReLoad As Boolean = False, Optional HisYmdLoad As Boolean = False, Optional MouseClicked As Boolean = False)
        Dim qry As String
        Dim progymdInQuery As String = Ymd
        ' When chkAll is checked, the saup filter and the doctor filter are both dropped, and the
        ' reset flag is passed to GetLatestYmds.
        Dim reset = chkAll.Checked
        ' A blank Ymd makes the whole method do nothing.
        If Trim(Ymd) <> "" Then
            HistoryKeywordSearched = False
            ' A normal load may refresh the first history list, widens the end date unless
            ' HisYmdLoad is set, and clears sheet 0. A ReLoad keeps the current rows and the date
            ' as given.
            If ReLoad = False Then
                If Strings.Right(Public_Main.PGNAME, 4) = "수납등록" And MouseClicked = False Then
                    HistoryYmd1(Jr)
                End If

                If Not HisYmdLoad Then progymdInQuery = GetEymdInProgressRead(progymdInQuery)

                sprHis.Sheets(0).RowCount = 0
            End If


            Dim rep As New ProgressnoteRepository(ProgGubun)
            ' The dates returned here become the IN list below, so the notes shown are limited to
            ' those days.
            Dim ymds = rep.GetLatestYmds(Public_Main.mUsrR, Jr.Saup, Jr.Chart, Jr.Weibgu, progymdInQuery, reset, ReLoad)
            Dim stJinchal As String = Strings.Left(cmbJinchal.SelectedValue, 2)

            qry = String.Format("
SELECT prog_auto, prog_ymd, prog_weibgu, prog_yuhyung, prog_jinchal, prog_dup, 
prog_time, prog_indate, prog_progress, prog_rtf, prog_username, prog_etc3
,(SELECT user_name FROM member WHERE user_id = prog_username) username
,(SELECT doctor_name FROM {0}.doctor 
  WHERE doctor_code = prog_jinchal
  AND doctor_ymd <= prog_ymd 
  AND (doctor_jungji = '' OR doctor_jungji >= prog_ymd) 
  ORDER BY doctor_ymd DESC 
  LIMIT 1) doctor_myung 
FROM progressnote
WHERE prog_gubun = '{1}' 
AND prog_chart = '{2}' 
AND prog_ymd IN ('{3}')
AND prog_dc <> '1' ", WSREC.DBDir, SqlValue(ProgGubun), SqlValue(Jr.Chart), String.Join("', '", ymds.Select(Function(y) SqlValue(y))))

            If Not reset Then
                qry += String.Format("
AND prog_saup = '{0}' ", SqlValue(Jr.Saup))
            End If

            If Public_Main.PGName = "진료실" Or Public_Main.PGName = "한방진료실" Then
                qry = qry & ""
                ' "00" is the all-doctors entry added in ComBoSet_Jinchal, so selecting it applies
                ' no doctor filter.
                If chkAll.Checked = False AndAlso stJinchal <> "" AndAlso stJinchal <> "00" Then
                    qry += String.Format(" AND prog_jinchal = '{0}'", SqlValue(stJinchal))
                End If
            End If
            qry += " 
ORDER BY prog_ymd DESC, prog_time DESC, prog_weibgu, prog_yuhyung, prog_dup "

            Dim mReader As MySql.Data.MySqlClient.MySqlDataReader = MyReader(DbConnection, qry, WSREC.DBDir)
            ' With no rows the method leaves early, and sheet 0 stays as it was cleared above.
            If Not mReader.HasRows Then
                mReader.Close() : mReader.Dispose() : Exit Sub
            End If
            ProgIng = True

            SprDisplay_ProgressNote(mReader, Nothing)

            mReader.Close() : mReader.Dispose()
            ProgIng = False
        End If
    End Sub

    Private Sub ProgressChartLoad(Jr As clsCalculateStructure.jrRecord, Ymd As String, Optional onDateChanged As Boolean = False)
        Dim qry As String
        ' Unless Setup229 is "Y", a non-blank PJINCHAL replaces the doctor in Jr for the filter
        ' below.
        If UCase(WSREC.Setup229) <> "Y" And Trim(Public_Main.PJINCHAL) <> "" Then
            Jr.Jinchal = Public_Main.PJINCHAL
        End If

        qry = String.Format("
SELECT prog_auto, prog_progress, prog_rtf, prog_time, prog_indate, prog_etc3 FROM progressnote 
WHERE prog_gubun = '{0}' 
AND prog_saup = '{1}' 
AND prog_weibgu = '{2}' 
AND prog_chart = '{3}' 
AND prog_yuhyung = '{4}' 
AND prog_ymd = '{5}' 
AND prog_dc <> '1' ", SqlValue(ProgGubun), SqlValue(Jr.Saup), SqlValue(Jr.Weibgu), SqlValue(Jr.Chart), SqlValue(Jr.Yuhyung), SqlValue(Ymd))

        ' Group "06" users match notes by their own user ID. All other users match by doctor code.
        If CurrentUser.Bu = "06" Then
            qry &= String.Format("
AND prog_username = '{0}'", SqlValue(CurrentUser.ID))
        Else
            qry &= String.Format("
AND prog_jinchal = '{0}' ", SqlValue(Jr.Jinchal))
        End If

        qry &= "
ORDER BY prog_dup DESC "

        Dim aut As Double, Rtf As String, Progress As String
        Dim mReader As MySql.Data.MySqlClient.MySqlDataReader = MyReader(DbConnection, qry, WSREC.DBDir)
        Dim Time As String
        Dim Important As String
        ' Only the first row is read, and with prog_dup DESC that is the highest dup. With no row,
        ' the defaults are id 0, empty text, the current HHmm and "not important".
        If Not mReader.HasRows Then
            aut = 0 : Progress = "" : Rtf = ""
            Time = Format(DateTime.Now, "HHmm")
            Important = "0"
        Else
            mReader.Read()
            aut = mReader.Item("prog_auto")
            Progress = "" & RTrim(mReader.Item("prog_progress") & "")
            Rtf = "" & RTrim(mReader.Item("prog_rtf") & "")

            Time = Strings.Left(Trim(mReader.Item("prog_time") & ""), 4)
            If Trim(Time) = "" Then
                ' A blank prog_time falls back to characters 9 to 12 of prog_indate.
                Time = Mid(Trim(mReader.Item("prog_indate") & ""), 9, 4)
            End If
            Important = Trim(mReader.Item("prog_etc3") & "")
        End If

        mReader.Close() : mReader.Dispose()
        Dim settings = New My.MySettings()


        If onDateChanged = False Then
            chkImportant.Checked = IIf(Important = "1", True, False)

            If IsNumeric(Time) And IsDate(Format(Val(Ymd), "0000-00-00")) Then
                ' Val drops leading zeros, and the "00:00" format puts them back, so a time of
                ' "0930" becomes 930 and then "09:30".
                dtiTime.Value = CDate(Format(Val(Ymd), "0000-00-00") & " " & Format(Val(Time), "00:00"))
            End If

            ' The id from the query is passed to SelectRemember, and it is 0 when no note was
            ' found.
            SelectRemember(Format(dtiTime.Value, "yyyy년 MM월 dd일 HH시 mm분 데이터가 선택됨."), aut)

            ' Taking the snapshot here makes IsTextChanged False for the check below, so a call
            ' with onDateChanged False always reloads the editor. With True, typed text is kept
            ' unless DoctorRecord_HistoryDateReload is set.
            _loadingText = txtProgress.Text
        End If

        If settings.DoctorRecord_HistoryDateReload OrElse Not IsTextChanged Then

            ' Stored RTF is preferred, so formatting is kept. Plain text is used only when there
            ' is no RTF.
            If Trim(Rtf) <> "" Then
                txtProgress.Rtf = Rtf
            Else
                txtProgress.Text = Progress
            End If

            If txtProgress.Text = "" Then
                ' When no note text exists for the day, PsyRead is called to fill the editor
                ' another way. The snapshot is taken after that, so its text does not count as a
                ' change.
                PsyRead(Jr, Ymd)
            End If

            _loadingText = txtProgress.Text

        End If
    End Sub


End Class
