<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSplash
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Bar = New DevComponents.DotNetBar.Controls.CircularProgress()
        Me.lab_Msg = New DevComponents.DotNetBar.LabelX()
        Me.SuspendLayout()
        '
        'Bar
        '
        Me.Bar.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Bar.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.Bar.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.Bar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Bar.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.Bar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Bar.FocusCuesEnabled = False
        Me.Bar.Location = New System.Drawing.Point(0, 0)
        Me.Bar.Name = "Bar"
        Me.Bar.ProgressColor = System.Drawing.SystemColors.HotTrack
        Me.Bar.ProgressTextVisible = True
        Me.Bar.Size = New System.Drawing.Size(261, 221)
        Me.Bar.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeXP
        Me.Bar.TabIndex = 4
        '
        'lab_Msg
        '
        '
        '
        '
        Me.lab_Msg.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lab_Msg.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lab_Msg.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lab_Msg.Location = New System.Drawing.Point(0, 221)
        Me.lab_Msg.Name = "lab_Msg"
        Me.lab_Msg.Size = New System.Drawing.Size(261, 23)
        Me.lab_Msg.TabIndex = 5
        Me.lab_Msg.Text = "DUR 전송중입니다.."
        Me.lab_Msg.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'FrmSplash
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(261, 244)
        Me.ControlBox = False
        Me.Controls.Add(Me.Bar)
        Me.Controls.Add(Me.lab_Msg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSplash"
        Me.Text = "FrmSplash"
        Me.TransparencyKey = System.Drawing.SystemColors.Control
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Bar As DevComponents.DotNetBar.Controls.CircularProgress
    Public WithEvents lab_Msg As DevComponents.DotNetBar.LabelX
End Class
