<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNurseRecords2
    Inherits System.Windows.Forms.UserControl

    'UserControl은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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
    '수정하려면 Windows Form 디자이너를 사용하여 수정합니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.optWe = New System.Windows.Forms.RadioButton()
        Me.optIb = New System.Windows.Forms.RadioButton()
        Me.pnlBody = New System.Windows.Forms.Panel()
        Me.FrmNurseRecords1 = New ComPublic.frmNurseRecords()
        Me.Panel1.SuspendLayout()
        Me.pnlBody.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.optWe)
        Me.Panel1.Controls.Add(Me.optIb)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(746, 21)
        Me.Panel1.TabIndex = 1
        '
        'optWe
        '
        Me.optWe.AutoSize = True
        Me.optWe.Location = New System.Drawing.Point(56, 3)
        Me.optWe.Name = "optWe"
        Me.optWe.Size = New System.Drawing.Size(47, 16)
        Me.optWe.TabIndex = 1
        Me.optWe.Text = "외래"
        Me.optWe.UseVisualStyleBackColor = True
        '
        'optIb
        '
        Me.optIb.AutoSize = True
        Me.optIb.Checked = True
        Me.optIb.Location = New System.Drawing.Point(3, 3)
        Me.optIb.Name = "optIb"
        Me.optIb.Size = New System.Drawing.Size(47, 16)
        Me.optIb.TabIndex = 0
        Me.optIb.Text = "입원"
        Me.optIb.UseVisualStyleBackColor = True
        '
        'pnlBody
        '
        Me.pnlBody.Controls.Add(Me.FrmNurseRecords1)
        Me.pnlBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBody.Location = New System.Drawing.Point(0, 21)
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.Size = New System.Drawing.Size(746, 518)
        Me.pnlBody.TabIndex = 2
        '
        'FrmNurseRecords1
        '
        Me.FrmNurseRecords1.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.FrmNurseRecords1.ContextMenuDisplay = True
        Me.FrmNurseRecords1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmNurseRecords1.Location = New System.Drawing.Point(0, 0)
        Me.FrmNurseRecords1.Name = "FrmNurseRecords1"
        Me.FrmNurseRecords1.Size = New System.Drawing.Size(746, 518)
        Me.FrmNurseRecords1.TabIndex = 0
        '
        'frmNurseRecords2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.pnlBody)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmNurseRecords2"
        Me.Size = New System.Drawing.Size(746, 539)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlBody.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents optWe As RadioButton
    Friend WithEvents optIb As RadioButton
    Friend WithEvents pnlBody As Panel
    Friend WithEvents FrmNurseRecords1 As frmNurseRecords
End Class
