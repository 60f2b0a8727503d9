''' <summary>
''' Nursing note entry dialog (frmNurseRecords.nsExchange): the problem (간호문제) and activity (간호활동) texts of a
''' note are edited and handed back through nsRecord1/nsRecord2; AddClicked tells that 저장 closed it.
''' </summary>
Public Class frmBatchNursingAdd
    Inherits System.Windows.Forms.Form

    Public Call_Form As Object
    Public nsRecord1 As String = ""
    Public nsRecord2 As String = ""
    ''' <summary>
    ''' Stays False when the dialog is cancelled or closed, so the caller should read
    ''' nsRecord1/nsRecord2 as edited only when this is True.
    ''' </summary>
    Public AddClicked As Boolean = False

    ''' <summary>
    ''' Each box fills a grid row of 50%, so the two boxes split the height left over by the labels
    ''' and buttons.
    ''' </summary>
    Friend WithEvents txtNeyong1 As New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Fill}
    Friend WithEvents txtNeyong2 As New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Fill}
    Friend WithEvents btnAdd As New Button With {.Text = "저장", .Size = New Size(80, 28)}
    ''' <summary>
    ''' Its DialogResult closes the modal dialog without a handler. Setting it as CancelButton also
    ''' lets Esc close the dialog.
    ''' </summary>
    Friend WithEvents btnClose As New Button With {.Text = "취소", .Size = New Size(80, 28), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "간호기록"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MinimizeBox = False : MaximizeBox = False : ShowInTaskbar = False
        ClientSize = New Size(520, 400)
        ' The five rows are label, text, label, text and buttons. The AutoSize rows fit their
        ' content, and the two 50% rows share the rest.
        Dim grid As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 1, .RowCount = 5}
        grid.RowStyles.Add(New RowStyle(SizeType.AutoSize))
        grid.RowStyles.Add(New RowStyle(SizeType.Percent, 50))
        grid.RowStyles.Add(New RowStyle(SizeType.AutoSize))
        grid.RowStyles.Add(New RowStyle(SizeType.Percent, 50))
        grid.RowStyles.Add(New RowStyle(SizeType.AutoSize))
        Dim buttons As New FlowLayoutPanel With {.FlowDirection = FlowDirection.RightToLeft, .AutoSize = True, .Dock = DockStyle.Fill}
        ' With RightToLeft flow, the first control added goes rightmost, so 취소 sits at the right
        ' and 저장 sits to its left.
        buttons.Controls.AddRange({btnClose, btnAdd})
        grid.Controls.Add(New Label With {.Text = "간호문제", .AutoSize = True}, 0, 0)
        grid.Controls.Add(txtNeyong1, 0, 1)
        grid.Controls.Add(New Label With {.Text = "간호활동", .AutoSize = True}, 0, 2)
        grid.Controls.Add(txtNeyong2, 0, 3)
        grid.Controls.Add(buttons, 0, 4)
        Controls.Add(grid)
        CancelButton = btnClose
    End Sub

    ''' <summary>Shows the note's texts for editing; they come back unchanged unless 저장 is clicked.</summary>
    Public Sub NursingRecordInput(nsR1 As String, nsR2 As String)
        ' The fields get the original texts too, so a cancelled dialog hands back exactly what it
        ' was given.
        nsRecord1 = nsR1 : nsRecord2 = nsR2
        txtNeyong1.Text = nsR1 : txtNeyong2.Text = nsR2
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' The texts are copied back before DialogResult is set, because setting it to OK closes
        ' the modal dialog and ShowDialog then returns to the caller.
        nsRecord1 = txtNeyong1.Text : nsRecord2 = txtNeyong2.Text
        AddClicked = True
        DialogResult = DialogResult.OK
    End Sub
End Class
