<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm마약류의료쇼핑방지등록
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm마약류의료쇼핑방지등록))
        Me.txtKey = New cspControls.LabeldTextBox()
        Me.txtEncKey = New cspControls.LabeldTextBox()
        Me.btnSave = New DevComponents.DotNetBar.ButtonX()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.lnk회원가입 = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'txtKey
        '
        Me.txtKey.LabelBackColor = System.Drawing.SystemColors.Control
        Me.txtKey.LabelFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtKey.LabelForeColor = System.Drawing.SystemColors.ControlText
        Me.txtKey.LabelText = "인증Key"
        Me.txtKey.LabelWidth = 70
        Me.txtKey.Location = New System.Drawing.Point(12, 12)
        Me.txtKey.MaximumSize = New System.Drawing.Size(999, 21)
        Me.txtKey.MinimumSize = New System.Drawing.Size(20, 21)
        Me.txtKey.Name = "txtKey"
        Me.txtKey.ReadOnly = False
        Me.txtKey.Size = New System.Drawing.Size(248, 21)
        Me.txtKey.TabIndex = 0
        Me.txtKey.TextBackColor = System.Drawing.SystemColors.Window
        Me.txtKey.TextFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtKey.TextForeColor = System.Drawing.SystemColors.WindowText
        '
        'txtEncKey
        '
        Me.txtEncKey.LabelBackColor = System.Drawing.SystemColors.Control
        Me.txtEncKey.LabelFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtEncKey.LabelForeColor = System.Drawing.SystemColors.ControlText
        Me.txtEncKey.LabelText = "암호화Key"
        Me.txtEncKey.LabelWidth = 70
        Me.txtEncKey.Location = New System.Drawing.Point(12, 39)
        Me.txtEncKey.MaximumSize = New System.Drawing.Size(999, 21)
        Me.txtEncKey.MinimumSize = New System.Drawing.Size(20, 21)
        Me.txtEncKey.Name = "txtEncKey"
        Me.txtEncKey.ReadOnly = False
        Me.txtEncKey.Size = New System.Drawing.Size(248, 21)
        Me.txtEncKey.TabIndex = 1
        Me.txtEncKey.TextBackColor = System.Drawing.SystemColors.Window
        Me.txtEncKey.TextFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtEncKey.TextForeColor = System.Drawing.SystemColors.WindowText
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnSave.Location = New System.Drawing.Point(266, 10)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(66, 50)
        Me.btnSave.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "저장"
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.ColorTable = CType(5, DevComponents.DotNetBar.eButtonColor)
        Me.btnExit.Location = New System.Drawing.Point(338, 10)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(66, 50)
        Me.btnExit.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "종료"
        '
        'lnk회원가입
        '
        Me.lnk회원가입.AutoSize = True
        Me.lnk회원가입.BackColor = System.Drawing.Color.Transparent
        Me.lnk회원가입.Location = New System.Drawing.Point(85, 74)
        Me.lnk회원가입.Name = "lnk회원가입"
        Me.lnk회원가입.Size = New System.Drawing.Size(189, 12)
        Me.lnk회원가입.TabIndex = 4
        Me.lnk회원가입.TabStop = True
        Me.lnk회원가입.Text = "마약류 의료쇼핑 방지 정보망 가입"
        '
        'frm마약류의료쇼핑방지등록
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(413, 102)
        Me.Controls.Add(Me.lnk회원가입)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtEncKey)
        Me.Controls.Add(Me.txtKey)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm마약류의료쇼핑방지등록"
        Me.Text = "마약류 의료쇼핑 방지 정보망 연계 등록"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtKey As cspControls.LabeldTextBox
    Friend WithEvents txtEncKey As cspControls.LabeldTextBox
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lnk회원가입 As LinkLabel
End Class
