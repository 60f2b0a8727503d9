<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCuppingCodeSave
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

    '참고: 다음 절차는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCuppingCodeSave))
        Me.pnlBack = New DevExpress.XtraEditors.PanelControl()
        Me.btnDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSearchG = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSearchJ = New DevExpress.XtraEditors.SimpleButton()
        Me.txtGunsik = New DevExpress.XtraEditors.TextEdit()
        Me.txtJarak = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtJCup = New DevExpress.XtraEditors.TextEdit()
        Me.txtGCup = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.pnlBack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBack.SuspendLayout()
        CType(Me.txtGunsik.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJarak.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJCup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGCup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBack
        '
        Me.pnlBack.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlBack.Controls.Add(Me.txtGCup)
        Me.pnlBack.Controls.Add(Me.LabelControl4)
        Me.pnlBack.Controls.Add(Me.txtJCup)
        Me.pnlBack.Controls.Add(Me.LabelControl3)
        Me.pnlBack.Controls.Add(Me.btnDelete)
        Me.pnlBack.Controls.Add(Me.btnSearchG)
        Me.pnlBack.Controls.Add(Me.btnSave)
        Me.pnlBack.Controls.Add(Me.btnSearchJ)
        Me.pnlBack.Controls.Add(Me.txtGunsik)
        Me.pnlBack.Controls.Add(Me.txtJarak)
        Me.pnlBack.Controls.Add(Me.LabelControl2)
        Me.pnlBack.Controls.Add(Me.LabelControl1)
        Me.pnlBack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBack.Location = New System.Drawing.Point(0, 0)
        Me.pnlBack.Name = "pnlBack"
        Me.pnlBack.Size = New System.Drawing.Size(283, 194)
        Me.pnlBack.TabIndex = 0
        '
        'btnDelete
        '
        Me.btnDelete.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Appearance.Options.UseFont = True
        Me.btnDelete.ImageOptions.Image = CType(resources.GetObject("btnDelete.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDelete.Location = New System.Drawing.Point(143, 143)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(94, 36)
        Me.btnDelete.TabIndex = 7
        Me.btnDelete.Text = "삭제"
        '
        'btnSearchG
        '
        Me.btnSearchG.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearchG.Appearance.Options.UseFont = True
        Me.btnSearchG.Location = New System.Drawing.Point(213, 83)
        Me.btnSearchG.Name = "btnSearchG"
        Me.btnSearchG.Size = New System.Drawing.Size(48, 23)
        Me.btnSearchG.TabIndex = 6
        Me.btnSearchG.Text = "조회"
        '
        'btnSave
        '
        Me.btnSave.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(43, 143)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(94, 36)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "저장"
        '
        'btnSearchJ
        '
        Me.btnSearchJ.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearchJ.Appearance.Options.UseFont = True
        Me.btnSearchJ.Location = New System.Drawing.Point(213, 19)
        Me.btnSearchJ.Name = "btnSearchJ"
        Me.btnSearchJ.Size = New System.Drawing.Size(48, 23)
        Me.btnSearchJ.TabIndex = 4
        Me.btnSearchJ.Text = "조회"
        '
        'txtGunsik
        '
        Me.txtGunsik.Enabled = False
        Me.txtGunsik.Location = New System.Drawing.Point(107, 83)
        Me.txtGunsik.Name = "txtGunsik"
        Me.txtGunsik.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtGunsik.Properties.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGunsik.Properties.Appearance.Options.UseBackColor = True
        Me.txtGunsik.Properties.Appearance.Options.UseFont = True
        Me.txtGunsik.Size = New System.Drawing.Size(100, 22)
        Me.txtGunsik.TabIndex = 3
        '
        'txtJarak
        '
        Me.txtJarak.Enabled = False
        Me.txtJarak.Location = New System.Drawing.Point(107, 20)
        Me.txtJarak.Name = "txtJarak"
        Me.txtJarak.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtJarak.Properties.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJarak.Properties.Appearance.Options.UseBackColor = True
        Me.txtJarak.Properties.Appearance.Options.UseFont = True
        Me.txtJarak.Size = New System.Drawing.Size(100, 22)
        Me.txtJarak.TabIndex = 2
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(18, 85)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(83, 15)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "건식부항 코드 :"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(18, 22)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(83, 15)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "자락관법 코드 :"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(30, 47)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(71, 15)
        Me.LabelControl3.TabIndex = 8
        Me.LabelControl3.Text = "부항컵 개수 :"
        '
        'txtJCup
        '
        Me.txtJCup.Location = New System.Drawing.Point(107, 45)
        Me.txtJCup.Name = "txtJCup"
        Me.txtJCup.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtJCup.Properties.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJCup.Properties.Appearance.Options.UseBackColor = True
        Me.txtJCup.Properties.Appearance.Options.UseFont = True
        Me.txtJCup.Size = New System.Drawing.Size(30, 22)
        Me.txtJCup.TabIndex = 9
        '
        'txtGCup
        '
        Me.txtGCup.Location = New System.Drawing.Point(107, 108)
        Me.txtGCup.Name = "txtGCup"
        Me.txtGCup.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtGCup.Properties.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGCup.Properties.Appearance.Options.UseBackColor = True
        Me.txtGCup.Properties.Appearance.Options.UseFont = True
        Me.txtGCup.Size = New System.Drawing.Size(30, 22)
        Me.txtGCup.TabIndex = 11
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(30, 110)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(71, 15)
        Me.LabelControl4.TabIndex = 10
        Me.LabelControl4.Text = "부항컵 개수 :"
        '
        'frmCuppingCodeSave
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(283, 194)
        Me.Controls.Add(Me.pnlBack)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCuppingCodeSave"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "부항술별 코드저장"
        CType(Me.pnlBack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBack.ResumeLayout(False)
        Me.pnlBack.PerformLayout()
        CType(Me.txtGunsik.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJarak.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJCup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGCup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlBack As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSearchG As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSearchJ As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtGunsik As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtJarak As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtJCup As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtGCup As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
End Class
