<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShowHbA1c
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 오버라이드하여 구성 요소 목록을 정리합니다.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShowHbA1c))
        Me.HbA1cPanel = New ComPublic.HbA1cForm()
        Me.SuspendLayout()
        '
        'HbA1cPanel
        '
        Me.HbA1cPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HbA1cPanel.Location = New System.Drawing.Point(0, 0)
        Me.HbA1cPanel.Name = "FrmHbA1c1"
        Me.HbA1cPanel.Size = New System.Drawing.Size(377, 258)
        Me.HbA1cPanel.TabIndex = 0
        '
        'frmShowHbA1c
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(377, 258)
        Me.Controls.Add(Me.HbA1cPanel)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmShowHbA1c"
        Me.Text = "HbA1c 조회"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents HbA1cPanel As HbA1cForm
End Class
