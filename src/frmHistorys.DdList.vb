' Builds and orders the ddRecord rows for the history display. Capture rows come from the
' repository joined with their merged caps, and screen rows come from CapScreen, filtered by
' DdText. SortDdList then reorders the combined list according to patient and workstation setup
' flags. TryGetYmds chooses the date window from the parent's history combo and saves its start
' date in the grid's Tag, so the next call continues from there.
Option Strict Off
Option Explicit On

Imports cspCalculateStructure
Imports cspModCommon

Partial Public Class frmHistorys
    Inherits System.Windows.Forms.UserControl

    Partial Private Class HistoryDisplay

        Private _ymd As String
        Private ReadOnly _parent As frmHistorys
        Private ReadOnly _hanbang As Boolean
        Private ReadOnly _reSeek As Boolean
        ''' <summary>
        ''' Both Add methods append to this list, so rows build up across calls, and SortDdList
        ''' replaces it with a new sorted instance.
        ''' </summary>
        Private ddList As New List(Of clsCalculateStructure.ddRecord)
        Private _Symd As String


        Private Sub AddDdListFromCapture()
            Dim caList = CaRepository.GetCasInHistory(CurrentRecord.Chart)
            ' With no captures, nothing is added, and the merge and join steps are never called.
            If (caList.Count = 0) Then Exit Sub

            Dim capList = GetMergedCaps(caList)
            Dim capItems = JoinCapture(caList, capList)

            For Each item In capItems
                ' Each joined tuple becomes one capture row: Item1 is the date, Item2 the code,
                ' Item3 the duplicate number (converted to Integer) and Item4 the mcSeq.
                Dim rc = New clsCalculateStructure.ddRecord With {
                    .Gubun = code_capture,
                    .Chart = CurrentRecord.Chart,
                    .Ymd = item.Item1,
                    .Code = item.Item2,
                    .Dup = CType(item.Item3, Integer),
                    .mcSeq = item.Item4
                }
                ddList.Add(rc)
            Next
        End Sub

        Private Sub AddDdListFromCapScreen(ByVal sYmd As String, ByVal eYmd As String)
            Dim screen As New CapScreen
            Dim RegDate =
                If(_reSeek,
                       eYmd,
                       If(UCase(WSREC.Setup166) = "Y",
                          Date.Now.AddYears(1).ToString("yyyyMMdd"),
                          CurrentRecord.Ymd)) 'reSeek면 eYmd, 아니면 WSREC.Setup166이 "Y"면 올해 +1년의 날짜, 그렇지 않으면 '해당환자의 '등록일'
            screen.SetCapModelList(DdGubun, CurrentRecord.Chart, sYmd, RegDate)
            ' If no cap models exist in the sYmd to RegDate range, nothing is added.
            If Not screen.CapModelListExists Then Exit Sub

            Dim wList = New List(Of clsCalculateStructure.ddRecord)
            screen.SetDdList(wList)
            If (DdText <> "") Then
                ' Both the code and the pattern are lowercased, so the substring match ignores
                ' case. For example, DdText "ab" gives the pattern "*ab*", which matches the code
                ' "XABY".
                wList = wList.FindAll(Function(x) x.Code?.ToLower() Like $"*{DdText}*".ToLower())
            End If
            ddList.AddRange(wList)
        End Sub

        ''' <summary>
        ''' Every branch sorts newest date first, then by Saup, Weibgu and Yuhyung, then Gubun
        ''' descending, and Dup last. Jinchal is added only for the kSetup10/kSetup28 patients. Etc1
        ''' is added only when Setup122 and Setup189 are both "Y". In the Jinchal branch Etc1 comes
        ''' before Gubun; otherwise it comes after Gubun.
        ''' </summary>
        Private Sub SortDdList()
            If UCase(Trim(PatientSetupRecords(CurrentRecord.Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(CurrentRecord.Saup).kSetup28)) = "Y" Then
                If UCase(WSREC.Setup122) = "Y" And UCase(WSREC.Setup189) = "Y" Then '선생님50%
                    ddList = ddList.OrderByDescending(Function(dd) dd.Ymd).ThenBy(Function(dd) dd.Saup).ThenBy(Function(dd) dd.Weibgu) _
                        .ThenBy(Function(dd) dd.Yuhyung).ThenBy(
                        Function(dd) dd.Jinchal).ThenBy(Function(dd) dd.Etc1).ThenByDescending(Function(dd) dd.Gubun) _
                        .ThenBy(Function(dd) dd.Dup).ToList
                Else
                    ddList = ddList.OrderByDescending(Function(dd) dd.Ymd).ThenBy(Function(dd) dd.Saup).ThenBy(Function(dd) dd.Weibgu) _
                        .ThenBy(Function(dd) dd.Yuhyung).ThenBy(Function(dd) dd.Jinchal).ThenByDescending(Function(dd) dd.Gubun) _
                        .ThenBy(Function(dd) dd.Dup).ToList
                End If
            Else
                If UCase(WSREC.Setup122) = "Y" And UCase(WSREC.Setup189) = "Y" Then '선생님50%
                    ddList = ddList.OrderByDescending(Function(dd) dd.Ymd).ThenBy(Function(dd) dd.Saup).ThenBy(Function(dd) dd.Weibgu).ThenBy(Function(dd) dd.Yuhyung) _
                        .ThenByDescending(Function(dd) dd.Gubun).ThenBy(Function(dd) dd.Etc1).ThenBy(Function(dd) dd.Dup).ToList
                Else
                    ddList = ddList.OrderByDescending(Function(dd) dd.Ymd).ThenBy(Function(dd) dd.Saup).ThenBy(Function(dd) dd.Weibgu).ThenBy(Function(dd) dd.Yuhyung) _
                        .ThenByDescending(Function(dd) dd.Gubun).ThenBy(Function(dd) dd.Dup).ToList
                End If
            End If
        End Sub

        ''' <summary>
        ''' eYmd must be empty on entry for the search to set it. An empty Tag means the first page:
        ''' eYmd becomes the first date not after ymd, or the first item if ymd is empty. Otherwise
        ''' eYmd is the first date earlier than the Tag.
        ''' </summary>
        Private Function TryGetYmds(ByVal ymd As String, ByRef sYmd As String, ByRef eYmd As String) As Boolean
            Dim bFind = Trim(CType(_parent.sprHistory.Tag, String))
            Dim gCount = 1
            For ii = 0 To _parent.cmbHisYmd.Items.Count - 1
                Dim dt = Replace(_parent.cmbHisYmd.Items(ii).ToString(), "-", "")
                If bFind = "" Then
                    If eYmd = "" AndAlso (ymd <> "" And dt <= ymd Or ymd = "") Then
                        eYmd = dt
                    End If
                ElseIf eYmd = "" And bFind > dt Then
                    eYmd = dt
                End If
                ' gCount reaches 2 on the item that sets eYmd. It passes 9 on the ninth item
                ' counted from there, which is where the window stops.
                If eYmd <> "" Then gCount += 1
                If gCount > 9 Or ii = _parent.cmbHisYmd.Items.Count - 1 Then
                    sYmd = dt
                    ' The next call reads this value as bFind, so it starts with dates strictly
                    ' before it.
                    _parent.sprHistory.Tag = sYmd
                    Exit For
                End If
            Next ii

            ' With an empty combo the loop never runs and this returns False. When no date
            ' qualifies, the Tag may still have been moved to the last item.
            If eYmd = "" Then
                Return False
            End If

            Return True
        End Function

        Public Sub New(ByVal parent As frmHistorys, ByVal ymd As String, ByVal hanbang As Boolean, ByVal reSeek As Boolean)
            _parent = parent : _ymd = ymd : _hanbang = hanbang : _reSeek = reSeek
        End Sub

        Friend Property Symd As String
            Get
                Return _Symd
            End Get
            Set(value As String)
                _Symd = value
            End Set
        End Property


    End Class

End Class
