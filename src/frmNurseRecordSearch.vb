''' <summary>
''' Pop-up form that collects a date range and comma-separated keywords, then returns them to the
''' caller through a delegate. The constructor sets the starting dates, an optional title and the
''' delegate. Searching by button or Enter builds the keyword list, invokes the delegate and closes
''' the form. The form also closes when it loses activation, and it can be dragged by its title
''' label.
''' </summary>
Public Class frmNurseRecordSearch

    Sub New(ByVal sDt As Date, ByVal eDt As Date, ByVal myDelegate As [Delegate], Optional TitleText As String = Nothing)

        ' 화면 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        dtiSymd.Value = sDt
        dtiEymd.Value = eDt

        If TitleText <> Nothing Then
            lblTitle.Text = TitleText
        End If

        nsDelegate = myDelegate
    End Sub


    Private nsDelegate As [Delegate]


    Private mousePoint As System.Drawing.Point

    Private Sub DragMove_MouseDown(ByVal sender As Object,
     ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles lblTitle.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            '필드에 저장
            mousePoint = New Point(e.X, e.Y)
        End If
    End Sub

    Private Sub Label1_MouseMove(ByVal sender As Object,
     ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles lblTitle.MouseMove

        ' Moves the form by the cursor's distance from the grab point, so pressing at X=10 and
        ' moving to X=25 shifts it 15 pixels right.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            '移動後の位置を決定
            Me.Left = Me.Left + (e.X - mousePoint.X)
            Me.Top = Me.Top + (e.Y - mousePoint.Y)
        End If
    End Sub

    Friend ListKeyWord As List(Of String)

    Private Sub Search()
        Dim sKeyword As String = Trim(txtKeyword.Text)

        ' A blank entry returns without invoking the delegate and leaves the form open.
        If sKeyword = "" Then
            Exit Sub
        End If

        Dim ArrKeyWord = Split(sKeyword, ",")

        ListKeyWord = New List(Of String)

        ' Blank pieces are dropped, so "fever, ,pain" yields two keywords.
        For Each item In ArrKeyWord
            If Trim(item) <> "" Then
                ListKeyWord.Add(Trim(item))
            End If
        Next


        If nsDelegate IsNot Nothing Then
            ' Arguments are passed by position, so the delegate must take a start date, an end
            ' date and a List(Of String) in that order.
            nsDelegate.DynamicInvoke(dtiSymd.Value, dtiEymd.Value, ListKeyWord)
        End If


        Me.Close()

    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Search()
    End Sub

    Private Sub frmNurseRecordSearch_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        Me.Close()
    End Sub

    Private Sub txtKeyword_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKeyword.KeyDown
        If e.KeyCode = Keys.Enter Then
            Search()
        End If
    End Sub

    Private Sub frmNurseRecordSearch_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txtKeyword.ImeMode = Windows.Forms.ImeMode.Hangul
        txtKeyword.Focus()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
