' Edits two code-and-count settings kept in clsBaseList under the category "한방부항술코드", one for the
' key "자락관법" and one for "건식부항". On load, each entry's bl_myung field fills a code box and its
' bl_etc1 field fills a cup-count box, and each search button can replace a code from a lookup
' dialog. Save writes both pairs back with Replace and Delete removes both entries, each only
' after a Yes confirmation, then closes the form. DelBool records which of the two closed it.
Option Strict Off
Option Explicit On

Imports cspModCommon

Public Class frmCuppingCodeSave
    Implements ICuppingSetting

    ''' <summary>
    ''' True after a delete, False after a save; otherwise it keeps its default of False.
    ''' </summary>
    Public DelBool As Boolean

    Private Sub btnSearchJ_Click(sender As Object, e As EventArgs) Handles btnSearchJ.Click

        Dim fClass = modCommon.DllRef("cspSeek.dll", "clsSeek")
        Dim JaCode As String = Nothing

        fClass.YsSearch(, , "약가구분", "8", JaCode, YHgubun:="H")

        ' JaCode starts as Nothing, which VB string comparison treats as equal to "", so a search
        ' that returns nothing leaves the box unchanged.
        If JaCode <> "" Then
            txtJarak.Text = JaCode
        End If

    End Sub

    Private Sub btnSearchG_Click(sender As Object, e As EventArgs) Handles btnSearchG.Click
        Dim fClass = modCommon.DllRef("cspSeek.dll", "clsSeek")
        Dim GsCode As String = Nothing


        ' Uses the same lookup arguments as the other search button; only the target box differs.
        fClass.YsSearch(, , "약가구분", "8", GsCode, YHgubun:="H")

        If GsCode <> "" Then
            txtGunsik.Text = GsCode
        End If

    End Sub

    Public Sub Load_Data() Implements ICuppingSetting.Load_Data
        ' Boxes are filled only when the entry exists, so a missing entry leaves whatever the
        ' boxes already hold.
        If clsBaseList.Exists("한방부항술코드", "자락관법") Then
            txtJarak.Text = clsBaseList.Seeks("한방부항술코드", "자락관법", "bl_myung")
            txtJCup.Text = clsBaseList.Seeks("한방부항술코드", "자락관법", "bl_etc1")
        End If

        If clsBaseList.Exists("한방부항술코드", "건식부항") Then
            txtGunsik.Text = clsBaseList.Seeks("한방부항술코드", "건식부항", "bl_myung")
            txtGCup.Text = clsBaseList.Seeks("한방부항술코드", "건식부항", "bl_etc1")
        End If
    End Sub

    Public Sub Save_Data() Implements ICuppingSetting.Save_Data

        Dim Jarak, GunSik As String
        Dim JCupCnt, GCupCnt As Integer

        Jarak = txtJarak.Text
        GunSik = txtGunsik.Text

        ' An empty box counts as 0; otherwise Val reads the leading digits, so "12" gives 12.
        JCupCnt = If(txtJCup.Text = "", 0, Val(txtJCup.Text))
        GCupCnt = If(txtGCup.Text = "", 0, Val(txtGCup.Text))


        If IsNumeric(JCupCnt) Then
            ' The count is stored as text, so an empty count box saves as "0".
            clsBaseList.Replace("한방부항술코드", "자락관법", Jarak, CStr(JCupCnt))
        Else
            clsBaseList.Replace("한방부항술코드", "자락관법", Jarak)
        End If

        If IsNumeric(GCupCnt) Then
            clsBaseList.Replace("한방부항술코드", "건식부항", GunSik, CStr(GCupCnt))
        Else
            clsBaseList.Replace("한방부항술코드", "건식부항", GunSik)
        End If

    End Sub

    Public Sub Del_Data() Implements ICuppingSetting.Del_Data
        clsBaseList.Delete("한방부항술코드", "자락관법")
        clsBaseList.Delete("한방부항술코드", "건식부항")

    End Sub


    Private Sub frmCuppingCodeSave_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Load_Data()

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        If Msg("부항술별 코드를 저장하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.Yes Then
            Save_Data()
            DelBool = False
            Close()
        End If

    End Sub


    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click

        If Msg("부항술별 코드를 모두 삭제하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.Yes Then
            Del_Data()
            txtJarak.Text = ""
            txtGunsik.Text = ""
            txtJCup.Text = ""
            txtGCup.Text = ""
            DelBool = True
            Close()
        End If

    End Sub

    Private Sub txtJCup_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtJCup.KeyPress

        ' And binds tighter than Or, so this accepts '0' through '9' (the characters between '/'
        ' and ':') or Backspace and suppresses every other key.
        If Not (e.KeyChar > "/"c And e.KeyChar < ":"c Or e.KeyChar = System.Convert.ToChar(System.Windows.Forms.Keys.Back)) Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtGCup_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtGCup.KeyPress

        If Not (e.KeyChar > "/"c And e.KeyChar < ":"c Or e.KeyChar = System.Convert.ToChar(System.Windows.Forms.Keys.Back)) Then
            e.Handled = True
        End If

    End Sub

End Class
