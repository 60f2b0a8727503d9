<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmYeChasu
    Inherits DevComponents.DotNetBar.OfficeForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmYeChasu))
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.com_Chasu = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lbl_Myung = New DevComponents.DotNetBar.LabelX()
        Me.SuspendLayout()
        '
        'LabelX8
        '
        Me.LabelX8.AutoSize = True
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX8.ForeColor = System.Drawing.Color.Black
        Me.LabelX8.Location = New System.Drawing.Point(0, 23)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(79, 18)
        Me.LabelX8.Symbol = ChrW(&HF0DA)
        Me.LabelX8.SymbolSize = 10.0!
        Me.LabelX8.TabIndex = 137
        Me.LabelX8.Text = "접종차수"
        '
        'com_Chasu
        '
        Me.com_Chasu.DisplayMember = "Text"
        Me.com_Chasu.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_Chasu.Font = New System.Drawing.Font("돋움", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.com_Chasu.FormattingEnabled = True
        Me.com_Chasu.ItemHeight = 18
        Me.com_Chasu.Location = New System.Drawing.Point(81, 20)
        Me.com_Chasu.Name = "com_Chasu"
        Me.com_Chasu.Size = New System.Drawing.Size(110, 24)
        Me.com_Chasu.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.com_Chasu.TabIndex = 136
        '
        'lbl_Myung
        '
        Me.lbl_Myung.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lbl_Myung.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbl_Myung.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_Myung.ForeColor = System.Drawing.Color.Black
        Me.lbl_Myung.Location = New System.Drawing.Point(0, -2)
        Me.lbl_Myung.Name = "lbl_Myung"
        Me.lbl_Myung.Size = New System.Drawing.Size(191, 18)
        Me.lbl_Myung.SymbolSize = 10.0!
        Me.lbl_Myung.TabIndex = 137
        '
        'frmYeChasu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(207, 49)
        Me.Controls.Add(Me.lbl_Myung)
        Me.Controls.Add(Me.LabelX8)
        Me.Controls.Add(Me.com_Chasu)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmYeChasu"
        Me.Text = "frmYeChasu"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Public WithEvents com_Chasu As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lbl_Myung As DevComponents.DotNetBar.LabelX
End Class
