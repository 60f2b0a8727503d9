' Opens a patient's chart for the day double-clicked on the calendar grid. The cell handler pairs
' each clicked column with an even day column and reads the CalendarInfo in that cell's Tag. It
' builds a yyyymmdd date, sets DateSelector, and calls chartLoading unless CalendarSetting returns
' True. chartLoading and ReLoading clear and refill the main form through Public_Main.
' EMRSignCheck applies the sign and certificate rules before a change is allowed.
Option Strict Off
Option Explicit On

Imports pelnodexVarSetup.clsVarSetup
Imports pelnodexModCommon.modCommon
Imports DevComponents.DotNetBar

Partial Public Class frmCalendar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 셀 더블클릭
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub spr_Cal_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles CalendarSpread.CellDoubleClick
        ' Right-button double-clicks are ignored.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then Exit Sub

        Dim Chart As String = ""
        Dim Column As Integer = 0
        Dim Yuhyung As String = ""
        Dim Jinchal As String = ""
        Dim Ymd As String = ""
        Dim Chun As String = ""
        Dim SelJinchal As String = ""
        Dim Ptr As CalendarInfo = New CalendarInfo()

        ' Odd columns belong to the even column to their right, so a click on column 3 reads
        ' column 4's tag and value.
        If e.Column Mod 2 = 0 Then
            Column = e.Column
        Else
            Column = e.Column + 1
        End If

        With CalendarSpread.Sheets(0)
            ' Cells whose Tag is not a CalendarInfo, such as blank cells, end the handler with no
            ' action.
            If Not TypeOf .Cells(e.Row, Column).Tag Is CalendarInfo Then Return

            Ptr = .Cells(e.Row, Column).Tag
            ' The cell value is the day of the month, padded to two digits, so 7 becomes "07".
            Chun = Format(CInt(CalendarSpread.Sheets(0).Cells(e.Row, Column).Value), "00")


            ' A DarkGray cell is skipped only when its Ymd does not form a valid date under the
            ' 0000-00-00 mask.
            If CalendarSpread.Sheets(0).Cells(e.Row, Column).ForeColor = Color.DarkGray AndAlso IsDate(sFormat(Ptr.Ymd, "0000-00-00")) = False Then
                Exit Sub
            End If

            Yuhyung = Ptr.Yuhyung
            ' A click on the odd column of a pair uses the taYuhyung value instead of Yuhyung.
            If e.Column Mod 2 <> 0 Then
                Yuhyung = Ptr.taYuhyung
            End If

            If IsNumeric(Chun) Then

                Jinchal = Public_Main.JR.Jinchal

                '진단, 처방(공단) 내역이 있을 경우 진단,처방을 삭제한다.
                If Public_Main.JINSU And UCase(Trim(WSREC.Setup86)) = "Y" Then
                    ' Existing entries for this Jinchal and date are cleared only when JINSU is
                    ' set and Setup86 is "Y".
                    JinryoIngClear(Jinchal, Ptr.Ymd)
                End If

                CellDB = True

                Chart = Trim(Public_Main.txt_Chart.Text)

                ' A blank or date-like Yuhyung is replaced by the main form's current combo
                ' selection.
                If Trim(Yuhyung) = "" Or IsDate(Yuhyung) = True Then
                    Yuhyung = Public_Main.com_Yuhyung.SelectedValue
                End If

                Dim Pgmname As String = Trim(Public_Main.PGNAME)
                ' SelJinchal stays empty unless this program name matches or PJINCHAL is
                ' non-blank, and PJINCHAL takes priority.
                If Pgmname = "병동기록지" Then SelJinchal = Jinchal

                If Trim(Public_Main.PJINCHAL) <> "" Then
                    SelJinchal = Public_Main.PJINCHAL
                End If

                ' The year and month come from the first six characters of the tag's Ymd, and the
                ' two-digit day comes from the cell value.
                Ymd = Strings.Left(Ptr.Ymd, 6) & Chun
                DateSelector.Value = Format(Val(Ymd), "0000-00-00")

                ' The chart is reloaded only when CalendarSetting returns False.
                If CalendarSetting(SelJinchal, Yuhyung) = False Then

                    chartLoading(Chart, Yuhyung, SelJinchal, Ymd)

                End If

            End If

            ' Cancelling stops the spread's default double-click handling.
            e.Cancel = True

            Dim v_Chun As String = ""
            v_Chun = Format(DateSelector.Value, "dd")

            ' Rows 0 to 5 and even columns 2 to 14 are scanned for a non-gray cell showing the
            ' selected day, and it becomes the active cell. If more than one cell matches, the
            ' last one wins.
            For i As Integer = 0 To 5
                For j As Integer = 2 To 14 Step 2
                    If .Cells(i, j).Value = v_Chun AndAlso .Cells(i, j).ForeColor <> Color.DarkGray Then
                        CalendarSpread.Sheets(0).SetActiveCell(i, j)
                    End If
                Next
            Next

        End With
    End Sub

    ' 차월 다시 로딩
    ' 2022-09-15
    Private Sub chartLoading(Chart As String, Yuhyung As String, Jinchal As String, Ymd As String)

        ' A blank chart number or Yuhyung clears the data and moves focus to the missing input.
        If Trim(Chart) = "" Or Trim(Yuhyung) = "" Then

            Public_Main.Clear_Data

            If Trim(Chart) = "" Then

                Public_Main.frmjd_ib.mSearch()
                Public_Main.txt_Chart.Focus()
            ElseIf Trim(Yuhyung) = "" Then

                Public_Main.com_Yuhyung.Focus()
            End If
        Else

            ' When the combo differs, only its value is set. JrSet and mSearch run only when the
            ' combo already matches.
            If Public_Main.com_Yuhyung.SelectedValue <> Yuhyung Then
                Public_Main.com_Yuhyung.SelectedValue = Yuhyung
            Else

                Public_Main.Clear_IB()
                Public_Main.Clear_Sub()
                Public_Main.Clear_Data()

                Public_Main.JrSet(Chart, Yuhyung, Jinchal, Ymd)

                Public_Main.frmjd_ib.mSearch()
            End If
        End If

    End Sub

    ' 전역변수 In Main.vb
    '   EMRSIGN = '0:EMR로그인과 Sign을 아예 안함, 1:EMR로그인과 Sign을 함(인증서 로그인 + super 로그인)  2:EMR로그인 + super 로그인
    '   EMRSignFile = 'EMR인증서 종류

    '   PGNAME = "경과기록지"

    ' 작성 Log
    Private Function EMRSignCheck(Ymd As String, Optional Message As String = "삭제") As Boolean

        Dim txtFile As String = ""

        Dim txt_Msg As String = "사인을 하셔야 " & Message & "할 수 있습니다.!!"
        ' For EMRSIGN 1, a sign request must succeed. For EMRSIGN 2, EMRSignAuto must be nonzero.
        ' Any other value skips this check.
        Select Case Public_Main.EMRSIGN

            Case 1
                If modDataSeek.EMRSignRequest(Public_Main.mUsrR, txtFile, Public_Main.PGNAME, Ymd, Public_Main.PJINCHAL,
                                              Public_Main.EMRSIGNAUTO, Public_Main.EMRDOCSIGNAUTO) <> True Then
                    Msg(txt_Msg, MessageBoxButtons.OK, 1, "") : Return False
                End If

            Case 2
                txtFile = Public_Main.EMRSignFile
                If Val(Public_Main.EMRSignAuto) = 0 Then
                    Msg(txt_Msg, MessageBoxButtons.OK, 1, "") : Return False
                End If
        End Select

        txt_Msg = "인증서 로그인을 하지 않으면 " & Message & "할 수 없습니다.!!"
        ' For certIndex 1, a certificate login runs and its result is stored in certYes. For
        ' certIndex 2, an earlier successful login is required.
        Select Case Public_Main.mUsrR.certIndex

            Case 1
                Public_Main.mUsrR.certYes = pelnodexModCommon.clsCert.Login(Public_Main.mUsrR, False, True)
                If Public_Main.mUsrR.certYes <> False Then
                Else
                    Msg(txt_Msg, MessageBoxButtons.OK, 1, "") : Return False
                End If

            Case 2
                If Public_Main.mUsrR.certYes = False Then
                    Msg(txt_Msg, MessageBoxButtons.OK, 1, "") : Return False
                End If
        End Select

        Return True
    End Function

    Private Sub ReLoading(Chart As String, Suname As String, Yuhyung As String, Jinchal As String, Ymd As String)

        ' CalMaking and JrSet run only when opt_Ib is checked and the user answers Yes. Every
        ' other path clears the form and focuses the chart box.
        If opt_Ib.Checked = True Then

            If Msg(Suname & "님을 다시 입력하시겠습니까?",
                   MessageBoxButtons.YesNo, 1, "") = System.Windows.Forms.DialogResult.Yes Then

                CalMaking(False)

                Public_Main.JrSet(Chart, Yuhyung, Jinchal, Ymd)

            Else

                Public_Main.Clear_IB()
                Public_Main.Clear_SUB()
                Public_Main.Clear_Data()

                Public_Main.txt_Chart.Focus()

            End If

        Else

            Public_Main.Clear_IB()
            Public_Main.Clear_SUB()
            Public_Main.Clear_Data()
            Public_Main.txt_Chart.Focus()

        End If

    End Sub

End Class
