Public Class frmDuplicationChk
    Public Sub New(ByVal ysCode As String)
        InitializeComponent()
        lblChart.Text = ysCode
    End Sub
    ''' <summary>
    ''' 0 stays when the window closes without a button; 1 all-yes, 2 yes, 3 no, 4 cancel. Callers
    ''' read it after Dispose. Closed first: a modal form only disposed leaves its owner disabled under Mono.
    ''' </summary>
    Public Property SelectedResult As Integer = 0
    Private Sub btnAllYes_Click(sender As Object, e As EventArgs) Handles btnAllYes.Click
        SelectedResult = 1
        Me.Close() : Me.Dispose()
    End Sub

    Private Sub btnYes_Click(sender As Object, e As EventArgs) Handles btnYes.Click
        SelectedResult = 2
        Me.Close() : Me.Dispose()
    End Sub

    Private Sub btnNo_Click(sender As Object, e As EventArgs) Handles btnNo.Click
        SelectedResult = 3
        Me.Close() : Me.Dispose()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        SelectedResult = 4
        Me.Close() : Me.Dispose()
    End Sub

    Private Sub frmDuplicationChk_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Focus starts on Cancel, so Enter cancels by default.
        btnCancel.Select()
    End Sub

End Class
