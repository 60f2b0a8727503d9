''' <summary>
''' Quick time picker (clsComPublic.Get_QuickTime): an hour, then its minutes, hands "HH:mm" to the caller's
''' Action and closes. Shown modeless at the given location; it closes when it loses focus.
''' </summary>
Public Class frmQuickTime
    Inherits System.Windows.Forms.Form

    Private ReadOnly mAction As Action(Of String)
    ''' <summary>
    ''' -1 means no hour is chosen yet, so Minute_Click ignores minute clicks until Hour_Click
    ''' stores a value from 0 to 23.
    ''' </summary>
    Private mHour As Integer = -1
    Friend WithEvents pnlHour As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 124}
    Friend WithEvents pnlMinute As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 62}
    Friend WithEvents btnNow As New Button With {.Text = "현재시간", .Dock = DockStyle.Bottom, .Height = 28}

    Public Sub New(Gubun As String, Action As Action(Of String))
        mAction = Action
        Text = Gubun
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        StartPosition = FormStartPosition.Manual
        ShowInTaskbar = False
        TopMost = True
        ClientSize = New Size(330, 218)
        For h = 0 To 23
            pnlHour.Controls.Add(TimeButton(Format(h, "00"), h, AddressOf Hour_Click))
        Next
        ' Steps of 5 give twelve minute buttons, from 00 to 55.
        For m = 0 To 55 Step 5
            pnlMinute.Controls.Add(TimeButton(Format(m, "00"), m, AddressOf Minute_Click))
        Next
        ' Docking works from the last control in the collection, so pnlHour takes the top edge
        ' first, pnlMinute sits under it and btnNow stays at the bottom.
        Controls.AddRange({btnNow, pnlMinute, pnlHour})
    End Sub

    Private Function TimeButton(text As String, value As Integer, click As EventHandler) As Button
        ' Each button's Tag holds its integer value, which the click handlers read back with CInt.
        Dim b As New Button With {.Text = text, .Tag = value, .Size = New Size(48, 26), .Margin = New Padding(2)}
        AddHandler b.Click, click
        Return b
    End Function

    Private Sub Hour_Click(sender As Object, e As EventArgs)
        mHour = CInt(sender.Tag)
        For Each b As Button In pnlHour.Controls
            ' Only the clicked hour is highlighted, and a new hour click moves the highlight.
            b.BackColor = If(b Is sender, Color.LightSkyBlue, SystemColors.Control)
        Next
    End Sub

    Private Sub Minute_Click(sender As Object, e As EventArgs)
        If mHour < 0 Then Return
        ' Hour 9 and minute 35 give "09:35".
        Picked(Format(mHour, "00") & ":" & Format(CInt(sender.Tag), "00"))
    End Sub

    Private Sub btnNow_Click(sender As Object, e As EventArgs) Handles btnNow.Click
        Picked(Format(Now, "HH:mm"))
    End Sub

    Private Sub Picked(time As String)
        ' The form closes before the Action runs.
        Close()
        If mAction IsNot Nothing Then mAction(time)
    End Sub

    Private Sub frmQuickTime_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        Close()
    End Sub
End Class
