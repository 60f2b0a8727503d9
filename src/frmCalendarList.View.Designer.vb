' View of frmCalendarList: three month grids (previous, this and next month) with the month labels and
' the buttons that step between months, and the right-click menu of the grids. Each grid has six week
' rows and fifteen columns: a note column and a day column for each weekday from Sunday (columns 1-14).
Partial Class frmCalendarList

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.btn_Previous = New DevComponents.DotNetBar.ButtonX()
        Me.lbl_Previous = New DevComponents.DotNetBar.LabelX()
        Me.lbl_PreviousYM = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.lbl_NowYM = New DevComponents.DotNetBar.LabelX()
        Me.lbl_Next = New DevComponents.DotNetBar.LabelX()
        Me.lbl_NextYM = New DevComponents.DotNetBar.LabelX()
        Me.btn_Next = New DevComponents.DotNetBar.ButtonX()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.spr_Previous = New FarPoint.Win.Spread.FpSpread()
        Me.spr_Now = New FarPoint.Win.Spread.FpSpread()
        Me.spr_Next = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuBar1 = New DevComponents.DotNetBar.ContextMenuBar()
        Me.pop_Menu = New DevComponents.DotNetBar.ButtonItem()
        Me.예약등록 = New DevComponents.DotNetBar.ButtonItem()
        Me.spr_Previous_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr_Now_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr_Next_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx1.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        CType(Me.spr_Previous, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_Now, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_Next, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_Previous_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_Now_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_Next_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.Controls.Add(Me.btn_Next)
        Me.PanelEx1.Controls.Add(Me.lbl_NextYM)
        Me.PanelEx1.Controls.Add(Me.lbl_Next)
        Me.PanelEx1.Controls.Add(Me.lbl_NowYM)
        Me.PanelEx1.Controls.Add(Me.LabelX2)
        Me.PanelEx1.Controls.Add(Me.lbl_PreviousYM)
        Me.PanelEx1.Controls.Add(Me.lbl_Previous)
        Me.PanelEx1.Controls.Add(Me.btn_Previous)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Size = New System.Drawing.Size(1100, 56)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.TabIndex = 0
        '
        'btn_Previous
        '
        Me.btn_Previous.Location = New System.Drawing.Point(6, 6)
        Me.btn_Previous.Size = New System.Drawing.Size(40, 44)
        Me.btn_Previous.Text = "◀"
        Me.btn_Previous.Name = "btn_Previous"
        Me.btn_Previous.TabIndex = 0
        '
        'lbl_Previous
        '
        Me.lbl_Previous.Location = New System.Drawing.Point(52, 4)
        Me.lbl_Previous.Size = New System.Drawing.Size(260, 22)
        Me.lbl_Previous.Text = "이전 달"
        Me.lbl_Previous.Name = "lbl_Previous"
        Me.lbl_Previous.TabIndex = 1
        '
        'lbl_PreviousYM
        '
        Me.lbl_PreviousYM.Location = New System.Drawing.Point(52, 28)
        Me.lbl_PreviousYM.Size = New System.Drawing.Size(260, 22)
        Me.lbl_PreviousYM.Name = "lbl_PreviousYM"
        Me.lbl_PreviousYM.TabIndex = 2
        '
        'LabelX2
        '
        Me.LabelX2.Location = New System.Drawing.Point(396, 4)
        Me.LabelX2.Size = New System.Drawing.Size(260, 22)
        Me.LabelX2.Text = "이번 달"
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.TabIndex = 3
        '
        'lbl_NowYM
        '
        Me.lbl_NowYM.Location = New System.Drawing.Point(396, 28)
        Me.lbl_NowYM.Size = New System.Drawing.Size(260, 22)
        Me.lbl_NowYM.Name = "lbl_NowYM"
        Me.lbl_NowYM.TabIndex = 4
        '
        'lbl_Next
        '
        Me.lbl_Next.Location = New System.Drawing.Point(740, 4)
        Me.lbl_Next.Size = New System.Drawing.Size(260, 22)
        Me.lbl_Next.Text = "다음 달"
        Me.lbl_Next.Name = "lbl_Next"
        Me.lbl_Next.TabIndex = 5
        '
        'lbl_NextYM
        '
        Me.lbl_NextYM.Location = New System.Drawing.Point(740, 28)
        Me.lbl_NextYM.Size = New System.Drawing.Size(260, 22)
        Me.lbl_NextYM.Name = "lbl_NextYM"
        Me.lbl_NextYM.TabIndex = 6
        '
        'btn_Next
        '
        Me.btn_Next.Location = New System.Drawing.Point(1050, 6)
        Me.btn_Next.Size = New System.Drawing.Size(40, 44)
        Me.btn_Next.Text = "▶"
        Me.btn_Next.Name = "btn_Next"
        Me.btn_Next.TabIndex = 7
        '
        'PanelEx2
        '
        Me.PanelEx2.Controls.Add(Me.spr_Next)
        Me.PanelEx2.Controls.Add(Me.spr_Now)
        Me.PanelEx2.Controls.Add(Me.spr_Previous)
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx2.Size = New System.Drawing.Size(1100, 260)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.TabIndex = 1
        '
        'spr_Previous
        '
        Me.spr_Previous.Location = New System.Drawing.Point(4, 4)
        Me.spr_Previous.Size = New System.Drawing.Size(360, 250)
        Me.spr_Previous.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_Previous_Sheet1})
        Me.spr_Previous.Name = "spr_Previous"
        Me.spr_Previous.TabIndex = 0
        '
        'spr_Previous_Sheet1
        '
        Me.spr_Previous_Sheet1.Reset()
        Me.spr_Previous_Sheet1.SheetName = "Sheet1"
        Me.spr_Previous_Sheet1.RowCount = 6
        Me.spr_Previous_Sheet1.ColumnCount = 15
        Me.spr_Previous_Sheet1.Columns.Default.Width = 22.0!
        Me.spr_Previous_Sheet1.Columns.Get(0).Width = 0.0!
        '
        'spr_Now
        '
        Me.spr_Now.Location = New System.Drawing.Point(370, 4)
        Me.spr_Now.Size = New System.Drawing.Size(360, 250)
        Me.spr_Now.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_Now_Sheet1})
        Me.spr_Now.Name = "spr_Now"
        Me.spr_Now.TabIndex = 1
        '
        'spr_Now_Sheet1
        '
        Me.spr_Now_Sheet1.Reset()
        Me.spr_Now_Sheet1.SheetName = "Sheet1"
        Me.spr_Now_Sheet1.RowCount = 6
        Me.spr_Now_Sheet1.ColumnCount = 15
        Me.spr_Now_Sheet1.Columns.Default.Width = 22.0!
        Me.spr_Now_Sheet1.Columns.Get(0).Width = 0.0!
        '
        'spr_Next
        '
        Me.spr_Next.Location = New System.Drawing.Point(736, 4)
        Me.spr_Next.Size = New System.Drawing.Size(360, 250)
        Me.spr_Next.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_Next_Sheet1})
        Me.spr_Next.Name = "spr_Next"
        Me.spr_Next.TabIndex = 2
        '
        'spr_Next_Sheet1
        '
        Me.spr_Next_Sheet1.Reset()
        Me.spr_Next_Sheet1.SheetName = "Sheet1"
        Me.spr_Next_Sheet1.RowCount = 6
        Me.spr_Next_Sheet1.ColumnCount = 15
        Me.spr_Next_Sheet1.Columns.Default.Width = 22.0!
        Me.spr_Next_Sheet1.Columns.Get(0).Width = 0.0!
        '
        'ContextMenuBar1
        '
        Me.ContextMenuBar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.pop_Menu})
        Me.ContextMenuBar1.Location = New System.Drawing.Point(10, 60)
        Me.ContextMenuBar1.Size = New System.Drawing.Size(120, 25)
        Me.ContextMenuBar1.TabStop = False
        Me.ContextMenuBar1.Text = "ContextMenuBar1"
        Me.ContextMenuBar1.Name = "ContextMenuBar1"
        Me.ContextMenuBar1.TabIndex = 2
        '
        'pop_Menu
        '
        Me.pop_Menu.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.예약등록})
        Me.pop_Menu.Text = "pop_Menu"
        Me.pop_Menu.Name = "pop_Menu"
        '
        '예약등록
        '
        Me.예약등록.Text = "예약등록"
        Me.예약등록.Name = "예약등록"
        '
        'frmCalendarList
        '
        Me.Controls.Add(Me.ContextMenuBar1)
        Me.Controls.Add(Me.PanelEx2)
        Me.Controls.Add(Me.PanelEx1)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1100, 316)
        Me.Text = "진료달력"
        Me.Name = "frmCalendarList"
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.spr_Previous_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_Now_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_Next_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_Previous, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_Now, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_Next, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
