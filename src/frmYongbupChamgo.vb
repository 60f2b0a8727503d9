' A modal dialog that lets the user pick a Yongbup entry from a database-driven list, enter a rate
' as cc/hr or Gtt plus a free-text note, and optionally tick up to six acting times. The caller
' fills ActingArr, then calls YongbupChamgoShow, which seeds the fields, parses the saved
' extension with ExtendLoad and blocks on ShowDialog. Load then restores the ticked times from
' ActingArr and fills the combo through GetBrList. btnOK writes Yongbup, ExtendCode and ActingArr
' back into fields, which YongbupChamgoShow copies to its ByRef arguments once the dialog closes.
Option Strict Off
Option Explicit On
Imports cspModCommon
Imports cspModCommon.modCommon

Public Class frmYongbupChamgo
    Friend Yongbup As String = ""
    Friend ExtendCode As String = ""
    Friend Hanbang As Boolean = False
    Friend Haesu As Integer = 0
    Friend ActingArr() As String
    ''' <summary>
    ''' Stays False until Load finishes, so the CheckedChanged handler does not overwrite times that
    ''' AddChkTimes restores from ActingArr with default times.
    ''' </summary>
    Dim FormLoadChk As Boolean

    Private Property BrGubunText As String
        Set(value As String)
            txtBrGubun.Text = value
        End Set
        Get
            Return Trim(txtBrGubun.Text)
        End Get
    End Property

    Private Property MCodeText As String
        Set(value As String)
            txtMCode.Text = value
        End Set
        Get
            Return Trim(txtMCode.Text)
        End Get
    End Property

    Private Sub frmYongbupChamgo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' BrGubunText and Hanbang are already set by YongbupChamgoShow, because Load runs inside
        ' ShowDialog.
        pnlActing.Visible = Not Hanbang And (BrGubunText = "14")

        If pnlActing.Visible = False Then
            Me.Height -= pnlActing.Height
        End If

        AddChkTimes()
        AddYongbupComboItems()

        FormLoadChk = True

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        Dim Cc As String = Trim(txtCc.Text)
        Dim Gtt As String = Trim(txtGtt.Text)
        Dim Chamgo As String = Trim(txtChamgo.Text)

        ExtendCode = Chamgo
        ' Keeps only the code before "|", so the item "01 | name" gives "01". Typed text with no
        ' "|" is kept whole.
        Yongbup = Trim(Split(cmbYongbup.Text, "|")(0))

        Dim Ctl As Control

        For i = 1 To 6

            Ctl = pnlActing.Controls("chkT" & i)
            Dim Chk As DevComponents.DotNetBar.Controls.CheckBoxX = Ctl

            Ctl = pnlActing.Controls("dtiT" & i)
            Dim Dtp As DevComponents.Editors.DateTimeAdv.DateTimeInput = Ctl

            If Chk.Checked = True Then
                If IsDate(Dtp.Text) Then
                    ' AddChkTimes cleared ActingArr on load, so it stays Nothing when no box is
                    ' ticked, and unticked slots stay Nothing.
                    If ActingArr Is Nothing OrElse UBound(ActingArr) <> 5 Then
                        ReDim ActingArr(5)
                    End If
                    ' A ticked 18:00 is stored as "1800".
                    ActingArr(i - 1) = Format(Dtp.Value, "HHmm")
                End If
            End If

        Next

        ' A cc rate takes precedence over Gtt. Cc "20" with note "slow" gives "20cc/hr-slow", and
        ' neither being numeric gives "-slow". Closing with btnExit skips all of this, so the
        ' caller gets whatever Yongbup and ExtendCode already held.
        If IsNumeric(Cc) Then
            ExtendCode = Cc & "cc/hr" & "-" & ExtendCode
        ElseIf IsNumeric(Gtt) Then
            ExtendCode = Gtt & "Gtt" & "-" & ExtendCode
        Else
            ExtendCode = "-" & ExtendCode
        End If

        Me.Close()

    End Sub

    Public Sub YongbupChamgoShow(ysCode As String, Myung As String, Row As Integer,
                                 Optional brGubun As String = "", Optional mCode As String = "",
                                 Optional tYongbup As String = "", Optional tExtend As String = "",
                                 Optional ByRef rYongbup As String = "", Optional ByRef rExtendCode As String = "",
                                 Optional tHanbang As Boolean = False, Optional tHaesu As Integer = 0)

        Hanbang = tHanbang
        Haesu = tHaesu

        txtYsCode.Text = Trim(ysCode)
        txtMyung.Text = Myung
        MCodeText = mCode
        BrGubunText = brGubun

        ' AddYongbupComboItems puts this text back after it refills the items.
        cmbYongbup.Text = Trim(tYongbup)

        ExtendLoad(tExtend)

        Me.ShowDialog()

        ' Runs only after the dialog closes, copying out what btnOK left in the fields.
        rYongbup = Yongbup
        rExtendCode = ExtendCode

    End Sub

    ''' <summary>
    ''' Fills the rate and note boxes from a saved extension, e.g. "20cc/hr-slow" or "20Gtt-slow".
    ''' </summary>
    Friend Sub ExtendLoad(tExtend As String)
        If Trim(tExtend) <> "" Then
            Dim gtt As String, chamgo As String
            ' With no "-", the whole string is the note, Gtt is blanked and txtCc is left
            ' untouched.
            If InStr(1, tExtend, "-") = 0 Then
                gtt = ""
                chamgo = tExtend
            Else
                ' The part before the first "-" is the rate, with "cc/hr" or "Gtt" stripped, and
                ' everything after it is the note.
                Dim strs() As String = Split(tExtend, "-", 2)
                ' "15Gtt-a-b" gives Gtt "15" and note "a-b", because the split stops after the
                ' first "-".
                If InStr(1, strs(0), "cc/hr") > 0 Then
                    txtCc.Text = Trim(Replace(strs(0), "cc/hr", ""))
                    gtt = ""
                Else
                    gtt = Replace(strs(0), "Gtt", "")
                End If
                chamgo = strs(1)
            End If
            txtGtt.Text = Trim(gtt)
            txtChamgo.Text = Trim(chamgo)
        End If
    End Sub

    Private Function SqlText(value As String) As String
        ' Doubles backslashes and single quotes so the value can sit inside a quoted SQL literal.
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    Private Function GetBrList() As List(Of BrModel2)

        ' Hanbang chooses the table, and br_code is matched by BrGubunText as a prefix.
        Dim SQL As String = String.Format(vbCrLf &
                                          "SELECT br_code, br_myung, br_toyak FROM {0}" & vbCrLf &
                                          "WHERE br_code LIKE '{1}%' ",
                                          If(Hanbang, "hbr", "br"), SqlText(BrGubunText))

        ' Unless chkAll is ticked, gubun "14" is narrowed. An MCodeText starting with "3" allows
        ' that exact mcode or "51", and any other value excludes every mcode starting with "3".
        If chkAll.Checked = False Then
            If BrGubunText = "14" Then
                If Strings.Left(MCodeText, 1) = "3" Then
                    SQL &= String.Format(" " & vbCrLf &
                               "AND ( br_mcode = '{0}' OR br_mcode = '51' ) ", SqlText(MCodeText))
                Else
                    SQL &= vbCrLf &
                           "AND LEFT(br_mcode, 1) <> '3' "
                End If
            End If
        End If

        SQL &= vbCrLf &
        "ORDER BY br_code ASC "

        Dim rtList As List(Of BrModel2) = MyQuery(Of BrModel2)(SQL, WSREC.DBDir)

        Return rtList

    End Function

    Private Sub AddChkTimes()

        ' Only an array of exactly six entries is applied.
        If ActingArr Is Nothing OrElse ActingArr.Length <> 6 Then Exit Sub

        For i = 1 To 6
            Dim Acting As String = Trim(ActingArr(i - 1))
            ' "0830" becomes "08:30", and anything that does not form a valid time is skipped.
            Dim ChkTime As String = Strings.Left(Acting, 2) & ":" & Mid(Acting, 3, 2)

            If Acting <> "" Then
                If IsDate(ChkTime) = True Then
                    Dim chk As DevComponents.DotNetBar.Controls.CheckBoxX = pnlActing.Controls("chkT" & i)
                    Dim dti As DevComponents.Editors.DateTimeAdv.DateTimeInput = pnlActing.Controls("dtiT" & i)
                    chk.Checked = True
                    dti.Enabled = True
                    ' Today's date is used only to carry the time.
                    dti.Value = Format(Date.Now, "yyyy-MM-dd ") & ChkTime
                End If
            End If
        Next

        ' Cleared so that btnOK rebuilds it from the checkboxes alone.
        ActingArr = Nothing

    End Sub

    Private Sub AddYongbupComboItems()

        Dim keepStr As String = cmbYongbup.Text

        cmbYongbup.Items.Clear()

        Dim MyList As List(Of BrModel2) = GetBrList()

        Dim Code As String

        If MyList.Count > 0 Then
            For Each brM As BrModel2 In MyList
                If chkAll.Checked = False Then
                    ' Unless chkAll is ticked, gubun "13" keeps only entries whose count of "1"
                    ' characters in Toyak equals Haesu. For example, Toyak "1010" appears only
                    ' when Haesu is 2.
                    If BrGubunText = "13" Then
                        Dim cnt As Integer = 0
                        For Each sTok As Char In brM.Toyak
                            If sTok = "1" Then cnt = cnt + 1
                        Next
                        If cnt <> Haesu Then Continue For
                    End If
                End If
                ' Drops the first two characters of the code, so "1301" is listed as "01".
                Code = Mid(brM.Code, 3)
                cmbYongbup.Items.Add(Code & " | " & brM.Myung)
            Next
        End If

        cmbYongbup.Text = keepStr

        If Trim(BrGubunText) <> "14" Then
            txtGtt.Enabled = False
        Else
            txtGtt.Enabled = True
        End If

    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub frmYongbupChamgo_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If Not IsDisposed Then Me.Dispose()
    End Sub

    Private Sub txtChamgo_Enter(sender As Object, e As EventArgs) Handles txtChamgo.Enter
        txtChamgo.ImeMode = ImeMode.Hangul
    End Sub

    Private Sub txtGtt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtGtt.KeyPress
        CheckNum(e)
    End Sub

    Private Sub chkT1_CheckedChanged(sender As Object, e As EventArgs) Handles chkT1.CheckedChanged, chkT2.CheckedChanged, chkT3.CheckedChanged, chkT4.CheckedChanged, chkT5.CheckedChanged, chkT6.CheckedChanged

        ' Ignores changes made during Load.
        If FormLoadChk = False Then Exit Sub

        Dim chk As DevComponents.DotNetBar.Controls.CheckBoxX = sender
        ' Ignores changes made by code, since only the checkbox the user is on has focus.
        If chk.Focused = False Then Exit Sub

        ' Takes the slot number from the last character of the name, which pairs chkT3 with dtiT3.
        Dim Num As String = Strings.Right(chk.Name, 1)
        Dim dti As DevComponents.Editors.DateTimeAdv.DateTimeInput = pnlActing.Controls("dtiT" & Num)

        If chk.Checked Then
            ' Ticking a box fills in that slot's default time.
            Dim tmpStr As String = GetActingTime_Kt(Val(Num))
            dti.Value = Format(Date.Now, "yyyy-MM-dd ") & tmpStr
            dti.Enabled = True
        Else
            ' Unticking a box resets its time and disables it.
            dti.Value = Date.MinValue
            dti.Enabled = False
        End If

    End Sub

    Private Function GetActingTime_Kt(Index As Integer) As String

        ' Index 0 is unused, so indexes 1 to 6 match the checkbox numbers. These defaults apply
        ' when the query returns no row or a slice is not a valid time.
        Dim Arr(6) As String
        '1 08:00    2 13:00     3 18:00     4 22:00   5 00:00     6 00:00  
        Arr(1) = "08:00"
        Arr(2) = "13:00"
        Arr(3) = "18:00"
        Arr(4) = "22:00"
        Arr(5) = "00:00"
        Arr(6) = "00:00"

        Dim SQL As String = " SELECT kt_myung FROM kt "
        SQL &= " WHERE kt_code = '2546' "

        Dim dt As DataTable = modCommon.My_SELECT(modCommon.DbConnection, SQL, WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            Dim tmpStr As String = Trim(dt.Rows(0)("kt_myung") & "")
            For i = 1 To 6
                ' kt_myung is read as six consecutive four-digit HHmm slices. Slot 2 takes
                ' characters 5 to 8, so "1300" becomes "13:00".
                Dim TimeNum As String = Mid(tmpStr, (i * 4) - 3, 4)
                Dim ChkTime As String = Strings.Left(TimeNum, 2) & ":" & Mid(TimeNum, 3, 2)
                If IsDate(ChkTime) = True Then
                    Arr(i) = ChkTime
                End If
            Next
        End If

        dt.Dispose()

        Return Arr(Index)

    End Function

    Private Sub chkAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkAll.CheckedChanged

        ' Requeried because chkAll turns the gubun filters in GetBrList and AddYongbupComboItems
        ' on or off.
        AddYongbupComboItems()

    End Sub

End Class
