' Renders a patient's history records into the first sheet of the history spread grid, with one
' header row per group key followed by its detail rows. Initialize either clears the grid or keeps
' it, resolves a date range, gathers records into ddList from the order table or from capture
' sources, and sorts them. DisplayToSpread then appends rows for that list below whatever the
' sheet already holds. A first pass writes values and per-kind styling, and a second pass over the
' whole sheet colors orders and fills in missing diagnosis names once all rows exist. Detail rows
' and visit headers keep their record in the Tag of column 1, which the second pass reads back.
Option Strict Off
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModCommon.EMR인증
Imports cspModComSpread.modComSpread
Imports cspCalculateStructure
Imports cspCalculateStructure.clsCalculateStructure

Partial Public Class frmHistorys
    Inherits UserControl

    Partial Private Class HistoryDisplay
        ''' <summary>
        ''' End date of the range that TryGetYmds fills in during Initialize; it is passed to the
        ''' record loaders together with Symd.
        ''' </summary>
        Private _eYmd As String

        ''' <summary>
        ''' Requires Initialize to have filled and sorted ddList. Appending starts after the last
        ''' non-empty data row, so a re-search that keeps old rows adds new ones below them.
        ''' startRow remembers where the new rows begin, for the tree collapse at the end.
        ''' </summary>
        Public Sub DisplayToSpread()
            Dim sv As SheetView = _parent.sprHistory.Sheets(0)
            Dim row As Integer = sv.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            ' strCode1 holds the group key of the previous record and strMyung accumulates note
            ' text for the current note row. strMyung1 and lastCheck hold the key and group code
            ' that note merging last saw.
            Dim strMyung As String = "", strCode1 As String = ""
            Dim strMyung1 As String = ""
            Dim lastCheck As String = ""
            Dim startRow As Integer = row + 1 '추가된 첫번째 행
            Dim bsMan As New HistoryBs(CurrentRecord.Chart)
            ' The doctor list is loaded once here for name lookups in headers and cleared after
            ' the loop.
            Dim doctorFind As New DoctorData.Find
            doctorFind.SetList("")
            For Each d As clsCalculateStructure.ddRecord In ddList
                Dim strBohunGubun As String = ""
                ' Etc1 joins the key as the 보훈구분 code only for Weibgu "2" records of Yuhyung 04 or
                ' 05, and only when Setup122 and Setup189 are both Y. Otherwise it stays empty and
                ' such visits are not split by that code.
                If Trim(d.Weibgu) = "2" And UCase(WSREC.Setup122) = "Y" And UCase(WSREC.Setup189) = "Y" And (Trim(d.Yuhyung) = "04" Or Trim(d.Yuhyung) = "05") Then strBohunGubun = d.Etc1
                ' Example: records whose Saup, Weibgu, Yuhyung, Jinchal and Ymd all match share
                ' one header, while a different Ymd alone starts a new one.
                Dim strKey As String = d.Saup + d.Weibgu + d.Yuhyung + d.Jinchal + d.Ymd + strBohunGubun
                If strCode1 <> strKey Then  'strKey가 변경된 경우 다음행을 사용토록
                    row += 1
                    ' The sheet grows in steps of 100 rows instead of one at a time; the surplus
                    ' is trimmed at the end by the RowCount resets.
                    If sv.RowCount <= row Then sv.RowCount += 100
                    Select Case d.Gubun
                        Case code_capture
                            sv.Cells(row, sv.Columns("코드").Index).Value = code_capture
                            sv.Cells(row, sv.Columns("명칭").Index).Value = sFormat(d.Ymd, "0000-00-00")
                            sv.Cells(row, 0, row, sv.ColumnCount - 1).Font = New Font(_parent.sprHistory.Font, FontStyle.Bold)
                            sv.Cells(row, 0, row, sv.ColumnCount - 1).ForeColor = Color.White
                            sv.Cells(row, 0, row, sv.ColumnCount - 1).BackColor = Color.FromArgb(150, 150, 100)
                        Case code_tablet_pc
                            sv.Cells(row, sv.Columns("코드").Index).Value = "Tablet"
                            sv.Cells(row, sv.Columns("명칭").Index).Value = sFormat(d.Ymd, "0000-00-00")
                            sv.Cells(row, 0, row, sv.ColumnCount - 1).Font = New Font(_parent.sprHistory.Font, FontStyle.Bold)
                            sv.Cells(row, 0, row, sv.ColumnCount - 1).ForeColor = Color.White
                            sv.Cells(row, 0, row, sv.ColumnCount - 1).BackColor = Color.FromArgb(100, 150, 100)
                        Case code_screen_shot
                            ' Creates a collapsible tree node keyed by Gubun plus Ymd. Screenshot
                            ' detail rows attach to it through sNode_SubCreate with the same key,
                            ' so both places must build the key identically.
                            sNode_Create(sv, row, 0, d.Gubun + d.Ymd, "", My.Resources.Plus_mini, My.Resources.Minus_mini, New Size())
                            sv.Cells(row, sv.Columns("코드").Index).Value = "ScrShot"
                            sv.Cells(row, sv.Columns("명칭").Index).Value = sFormat(d.Ymd, "0000-00-00")
                            sv.Cells(row, 0, row, sv.ColumnCount - 1).ForeColor = Color.White
                            sv.Cells(row, 0, row, sv.ColumnCount - 1).BackColor = Color.FromArgb(10, 150, 100)
                        Case Else
                            Dim chartList As String = IIf(d.Weibgu = "1", "입원", "외래")
                            Dim chojaeName As String = chojaeNameSeek(d.Weibgu, d.Chojae, d.Ymd)
                            Dim yuhyungName As String = _parent.YuhyungNameSeek(d.Yuhyung)
                            sv.Cells(row, sv.Columns("코드").Index).Value = d.Saup + " , " + chartList
                            ' Header text is date/chojae name/yuhyung name/doctor code, followed
                            ' by the doctor name that doctorFind resolves for that code on that
                            ' date.
                            sv.Cells(row, sv.Columns("명칭").Index).Value = _
                                String.Format("{0}/{1}/{2}/{3} {4}", _
                                              Format(Val(d.Ymd), "0000-00-00"), chojaeName, yuhyungName, d.Jinchal, _
                                              doctorFind.GetModel(d.Jinchal, d.Ymd).myung)
                            ' Spans the name cell across all remaining columns so the long header
                            ' text is not clipped.
                            sv.AddSpanCell(row, sv.Columns("명칭").Index, 1, sv.ColumnCount - sv.Columns("명칭").Index)
                            If Trim(d.Weibgu) = "2" And UCase(WSREC.Setup122) = "Y" And UCase(WSREC.Setup189) = "Y" And (Trim(d.Yuhyung) = "04" Or Trim(d.Yuhyung) = "05") Then
                                sv.Cells(row, sv.Columns("명칭").Index).Value &= "/" & _parent.bohunGubunNameSeek(strBohunGubun)
                                sv.Cells(row, sv.Columns("보훈구분").Index).Value = strBohunGubun
                            End If
                            ' The Chart column holds the group key plus Chojae, giving each visit
                            ' header an identifying string.
                            sv.Cells(row, sv.Columns("Chart").Index).Value = strKey + d.Chojae
                            sv.Cells(row, sv.Columns("일자").Index).Value = d.Ymd
                            sv.Cells(row, 0, row, sv.ColumnCount - 1).BackColor = Color.FromArgb(135, 206, 235)
                            ' CellGubun "1" marks a header record; the second pass skips records
                            ' carrying that value.
                            d.CellGubun = "1"
                            sv.Cells(row, 1).Tag = d
                    End Select
                    ' Remembering the key lets later records with the same key fall through to
                    ' detail rows without another header. strMyung is cleared so note text never
                    ' carries across headers.
                    strCode1 = strKey
                    strMyung = ""
                End If

                ' Each record then also gets a detail row, or is merged into a note row, under the
                ' current header.
                d.CellGubun = "2"
                Select Case d.Gubun
                    Case "A"
                        Dim gr_code As String = d.Code
                        ' Note merging restarts whenever the group key changes, even if the note
                        ' group code matches the one under the previous header.
                        If strKey <> strMyung1 Then
                            strMyung1 = strKey
                            lastCheck = ""
                            strMyung = ""
                        End If
                        ' A new note row opens only when the group code changes to a non-empty
                        ' value, and notes with the same code are joined with line breaks into one
                        ' row. Example: codes G1, G1, G2 give two rows, the first holding two
                        ' lines. An empty code following a non-empty one writes into the current
                        ' row.
                        If Trim(lastCheck) <> Trim(gr_code) Then
                            If Trim(gr_code) <> "" Then
                                row += 1
                                If sv.RowCount <= row Then sv.RowCount += 100
                                strMyung = ""
                            End If
                            lastCheck = Trim(gr_code)
                        End If

                        If Trim(strMyung) = "" Then
                            strMyung = d.Myung
                        Else
                            strMyung = strMyung + vbCrLf + d.Myung
                        End If
                        sv.Cells(row, sv.Columns("코드").Index).Value = "<참 고>"
                        sv.Cells(row, sv.Columns("코드").Index).ForeColor = Color.Blue
                        ' Trailing CR, LF and spaces are stripped so the wrapped cell does not end
                        ' in blank lines.
                        sv.Cells(row, sv.Columns("명칭").Index).Value = strMyung?.TrimEnd(New Char() {ChrW(13), ChrW(10), " "c})
                        sv.Cells(row, sv.Columns("명칭").Index).CellType =
                            New TextCellType() With {
                                .WordWrap = True,
                                .Multiline = True
                            }
                        ' The note group code is kept in the 일투 column.
                        sv.Cells(row, sv.Columns("일투").Index).Value = lastCheck
                        sv.Cells(row, sv.Columns("D.").Index).Value = d.Gubun
                        sv.Cells(row, sv.Columns("일자").Index).Value = d.Ymd
                        sv.Cells(row, sv.Columns("보훈구분").Index).Value = strBohunGubun
                        sv.Cells(row, 1).Tag = d
                    Case "B"
                        row += 1
                        If sv.RowCount <= row Then sv.RowCount += 100
                        ' Orders with mcSeq above zero are grouped through spreadGroupSetting,
                        ' using Gupyeo and the mcSeq text.
                        If d.mcSeq > 0 Then
                            _parent.spreadGroupSetting(sv, row, 0, d.Gupyeo, CStr(d.mcSeq), "", True)
                        End If
                        sv.Cells(row, 1).Tag = d
                        ' An Etc3 of "di" is not shown as text; when dialysis orders are enabled,
                        ' it is marked instead by coloring the 예 cell below.
                        sv.Cells(row, sv.Columns(" ").Index).Value = If(d.Etc3 = "di", "", d.Etc3)
                        sv.Cells(row, sv.Columns("코드").Index).Value = d.Code
                        sv.Cells(row, sv.Columns("명칭").Index).Value = d.Myung
                        sv.Cells(row, sv.Columns("일투").Index).Value = _parent.iltoSet(d.Ilto)
                        sv.Cells(row, sv.Columns("D").Index).Value = d.Haesu
                        sv.Cells(row, sv.Columns("총투").Index).Value = d.Chongto
                        sv.Cells(row, sv.Columns("용법").Index).Value = d.Yongbup
                        sv.Cells(row, sv.Columns("구분").Index).Value = d.Etc4
                        sv.Cells(row, sv.Columns("예").Index).Value = d.Yewe
                        sv.Cells(row, sv.Columns("G").Index).Value = d.Gupyeo
                        sv.Cells(row, sv.Columns("D.").Index).Value = d.Gubun
                        sv.Cells(row, sv.Columns("일자").Index).Value = d.Ymd
                        sv.Cells(row, sv.Columns("jySeq").Index).Value = d.Seq
                        sv.Cells(row, sv.Columns("mcSeq").Index).Value = d.mcSeq
                        sv.Cells(row, sv.Columns("참고사항").Index).Value = d.Chamgo
                        sv.Cells(row, sv.Columns("보훈구분").Index).Value = strBohunGubun
                        sv.Cells(row, sv.Columns("가루약").Index).Value = Val(d.Etc2)
                        ' The 가감, 가감코드 and 침 columns are filled only in _hanbang mode.
                        If _hanbang Then
                            sv.Cells(row, sv.Columns("가감").Index).Value = d.Basis
                            sv.Cells(row, sv.Columns("가감코드").Index).Value = d.seCode
                            sv.Cells(row, sv.Columns("침").Index).Value = d.Chim
                        End If
                        ' Gupyeo M orders are tinted across the whole row. Otherwise, with Setup60
                        ' set to J, a row that has a name but no code is shown as a bold teal
                        ' title.
                        If d.Gupyeo = "M" Then
                            sv.Cells(row, 1, row, sv.ColumnCount - 1).ForeColor = Color.FromArgb(192, 64, 0)
                        ElseIf UCase(WSREC.Setup60) = "J" And d.Code = "" And d.Myung <> "" Then
                            sv.Cells(row, sv.Columns("명칭").Index).Font = New Font(sv.FpSpread.Font, FontStyle.Bold)
                            sv.Cells(row, sv.Columns("명칭").Index).ForeColor = Color.FromArgb(0, 120, 120)
                        End If
                        ' Exit Select leaves the 예 cell color untouched when dialysis orders are
                        ' off.
                        If Not modCommon.BaseListR.투석실.투석오더사용여부 Then Exit Select
                        ' Rows without "di" get New Color(), the empty color value, instead of a
                        ' fixed color.
                        sv.Cells(row, sv.Columns("예").Index).BackColor = If(d.Etc3 = "di", ClickColor.ToosukOrder, New Color())
                    Case "C"
                        row += 1
                        If sv.RowCount <= row Then sv.RowCount += 100
                        Dim chma As String = Replace(d.Code, ".", "")
                        ' Dots are removed and one is then placed after the third character, so
                        ' J0390 and J03.90 both become J03.90. Codes of three characters or fewer
                        ' stay without a dot.
                        If Len(chma) > 3 Then chma = Strings.Left(chma, 3) & "." & Mid(chma, 4)
                        sv.Cells(row, 1).Tag = d
                        sv.Cells(row, sv.Columns("코드").Index).Value = chma?.ToUpper
                        sv.Cells(row, sv.Columns("명칭").Index).Value = d.Myung
                        sv.Cells(row, sv.Columns("일투").Index).Value = d.Ilto
                        ' Haesu is padded to two digits, so 5 becomes 05.
                        sv.Cells(row, sv.Columns("D").Index).Value = Format(Val(d.Haesu), "00")
                        sv.Cells(row, sv.Columns("용법").Index).Value = d.Yongbup
                        sv.Cells(row, sv.Columns("G").Index).Value = d.Gupyeo
                        sv.Cells(row, sv.Columns("예").Index).Value = d.Yewe
                        sv.Cells(row, sv.Columns("D.").Index).Value = d.Gubun
                        sv.Cells(row, sv.Columns("일자").Index).Value = d.Ymd
                        sv.Cells(row, sv.Columns("보훈구분").Index).Value = strBohunGubun
                        sv.Cells(row, 1, row, sv.ColumnCount - 1).ForeColor = Color.FromArgb(46, 115, 40)
                    Case "D"
                        row += 1
                        If sv.RowCount <= row Then sv.RowCount += 100
                        sv.Cells(row, 1).Tag = d
                        sv.Cells(row, sv.Columns("명칭").Index).Value = d.Myung?.TrimEnd({ChrW(13), ChrW(10), " "c})
                        sv.Cells(row, sv.Columns("명칭").Index).CellType =
                            New TextCellType() With {
                            .WordWrap = True,
                            .Multiline = True}
                        ' The row height is fitted to the wrapped text right away, because only
                        ' note rows are resized after the loop.
                        sv.Rows(row).Height = sv.GetPreferredRowHeight(row)
                        sv.Cells(row, sv.Columns("D.").Index).Value = d.Gubun
                        sv.Cells(row, sv.Columns("일자").Index).Value = d.Ymd
                        sv.Cells(row, sv.Columns("보훈구분").Index).Value = strBohunGubun
                    Case code_capture
                        row += 1
                        If sv.RowCount <= row Then sv.RowCount += 100
                        sv.Cells(row, 1).Tag = d
                        sv.Cells(row, sv.Columns("코드").Index).Value = d.Code
                        ' mcSeq is shown zero-padded to three digits and centered, so 7 appears as
                        ' 007.
                        CellX(sv, row, "일투").Value = String.Format("{0:D3}", d.mcSeq)
                        CellX(sv, row, "일투").HorizontalAlignment = CellHorizontalAlignment.Center
                    Case code_tablet_pc
                        row += 1
                        If sv.RowCount <= row Then sv.RowCount += 100
                        sv.Cells(row, 1).Tag = d
                        ' A code of "0" shows 초진; any other code shows 경과.
                        sv.Cells(row, sv.Columns("코드").Index).Value = If(d.Code = "0", "초진", "경과")
                    Case code_screen_shot
                        row += 1
                        If sv.RowCount <= row Then sv.RowCount += 100
                        ' Attaches the row under the screenshot header node created with the same
                        ' Gubun plus Ymd key.
                        sNode_SubCreate(sv, row, 0, d.Gubun + d.Ymd, "", New Color())
                        sv.Cells(row, 1).Tag = d
                        sv.Cells(row, sv.Columns("코드").Index).Value = d.Code
                End Select
                ' Room text is looked up from Etc5 only when Weibgu is "1" (입원); every other row
                ' gets an empty string written.
                Dim strBsi As String = If(d.Weibgu = "1", bsMan.GetBsSilText(d.Etc5), "")
                sv.Cells(row, sv.Columns("병실정보").Index).Value = strBsi
            Next d
            ' Note rows are sized only after the loop, because their text keeps growing as later
            ' notes are merged in.
            For i As Integer = 0 To sv.RowCount - 1 '참고의 height 정배치 하기
                If sv.Cells(i, sv.Columns("코드").Index).Value = "<참 고>" Then sv.Rows(i).Height = sv.GetPreferredRowHeight(i)
            Next
            ' Releases the doctor list loaded before the loop, then lets the parent refresh its
            ' image display.
            doctorFind.Clear()
            _parent.ImagesDisplay()

            row = sv.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            ' Colors are keyed by order code. The current Jinchal is passed only when 진료실색지정 is on
            ' and the program name ends in 진료실; otherwise an empty string is passed.
            Dim dicColors As Dictionary(Of String, Color) = YsColorRepository.GetDictOfColor(
                If(BaseListR.진료실색지정 AndAlso Strings.Right(_parent.PGNAME, 3) = "진료실", CurrentRecord.Jinchal, ""),
                _hanbang)
            ' The second pass scans every row, including rows kept from earlier calls, using the
            ' record stored in the column 1 Tag.
            For i As Integer = 0 To sv.RowCount - 1
                Dim d As clsCalculateStructure.ddRecord = If(TypeOf sv.Cells(i, 1).Tag Is clsCalculateStructure.ddRecord, sv.Cells(i, 1).Tag, Nothing)
                If d.CellGubun <> "1" Then
                    Select Case d.Gubun
                        Case "B"
                            Dim clr As New Color
                            ' Black is treated as no color, so such rows keep their default
                            ' background.
                            If dicColors.TryGetValue(d.Code, clr) AndAlso clr <> Color.Black Then
                                sv.Cells(i, 1, i, sv.ColumnCount - 1).BackColor = clr
                            End If
                            If _hanbang Then
                                ' Acupoint names for Hyul1 to Hyul3 are filled only in _hanbang
                                ' mode.
                                sv.Cells(i, sv.Columns("혈1").Index).Value = _parent.HyulHMyungSetting(d.Hyul1)
                                sv.Cells(i, sv.Columns("혈2").Index).Value = _parent.HyulHMyungSetting(d.Hyul2)
                                sv.Cells(i, sv.Columns("혈3").Index).Value = _parent.HyulHMyungSetting(d.Hyul3)
                            End If
                        Case "C"
                            ' A missing diagnosis name is looked up first through clsJinryo with
                            ' the visit details, then through clsKicho by code and date. The
                            ' result is written back to the cell.
                            If d.Myung = "" Then
                                d.Myung = cspModCommon.clsJinryo.skMyungSeek(d.Code, d.Ymd, d.Saup, d.Chart, d.Weibgu, d.Yuhyung, d.Jinchal, _hanbang)
                                If d.Myung = "" Then d.Myung = cspModCommon.clsKicho.skMyungSeek(d.Code, d.Ymd, _hanbang)
                                sv.Cells(i, sv.Columns("명칭").Index).Value = d.Myung
                            End If
                    End Select
                End If
            Next i
            ' Drops the padding rows added in steps of 100, so the border below lands on the last
            ' data row.
            sv.RowCount = row + 1
            ' Draws a solid one-pixel border in the header color on the last data row.
            BorderSet(sv, row, 0, row, sv.ColumnCount - 1, New ComplexBorderSide(Color.FromArgb(135, 206, 235), 1, Drawing2D.DashStyle.Solid), False, False, False, True)

            ' With tree setting D and no DdText, nodes from the first appended row onward are put
            ' into hidden mode.
            If SETUPGROUPTREE = "D" AndAlso DdText = "" Then sNode_HideMode(sv, startRow, New Integer() {0})

            ' A final trim leaves RowCount ending right after the last row that holds data.
            sv.RowCount = sv.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
        End Sub

        ''' <summary>
        ''' Must run before DisplayToSpread. Returns False when TryGetYmds fails or when no records
        ''' were gathered; True means ddList is filled and sorted.
        ''' </summary>
        Public Function Initialize(hCode As String) As Boolean
            Dim sv As SheetView = _parent.sprHistory.Sheets(0)
            ' On a first search the grid is emptied and its Tag reset. On a re-search the existing
            ' rows stay and new ones are appended after them.
            If Not _reSeek Then
                _parent.sprHistory.Tag = Nothing
                sv.RowCount = 0
                ' Pre-sizes 100 rows only when cmbHisYmd has dates.
                If _parent.cmbHisYmd.Items.Count > 0 Then sv.RowCount = 100
            End If
            If Not TryGetYmds(_ymd, Symd, _eYmd) Then Return False
            ' DdGubun X loads captures only. Otherwise, order-table records, tablet images and
            ' captured screens from Symd to _eYmd are combined into one list.
            If DdGubun = "X" Then
                AddDdListFromCapture()
            Else
                SetDdListFromDdTbl(Symd, _eYmd, hCode)
                AddDdListFromTabletImage(Symd, _eYmd)
                AddDdListFromCapScreen(Symd, _eYmd)
            End If
            If ddList.Count = 0 Then Return False
            ' DisplayToSpread opens a header whenever a record's key differs from the previous
            ' one, so records sharing a key must be adjacent after this sort to appear under one
            ' header.
            SortDdList()
            Return True
        End Function

    End Class ' HistoryDisplay

    Partial Private Class CapScreen
        ''' <summary>
        ''' With no As clause and Option Strict Off, this field is typed Object and its members are
        ''' bound at run time.
        ''' </summary>
        Public capModels
    End Class

End Class ' frmHistorys
