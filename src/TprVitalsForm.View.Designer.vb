' View of TprVitalsForm: its controls, created and laid out for the fields that TprVitalsForm.vb and
' TprVitalsForm.Load.vb declare (the form had no InitializeComponent of its own).
Partial Class TprVitalsForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Pnl_Top = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.PeriodStartInput = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.PeriodEndInput = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.chk_PrintYn = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.btnSave = New DevComponents.DotNetBar.ButtonX()
        Me.btnDelete = New DevComponents.DotNetBar.ButtonX()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.VitalSpread = New FarPoint.Win.Spread.FpSpread()
        Me.spr_Tpr_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.해당날짜기록삭제ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Pnl_Top.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        CType(Me.VitalSpread, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_Tpr_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pnl_Top
        '
        Me.Pnl_Top.Controls.Add(Me.btnDelete)
        Me.Pnl_Top.Controls.Add(Me.btnSave)
        Me.Pnl_Top.Controls.Add(Me.chk_PrintYn)
        Me.Pnl_Top.Controls.Add(Me.PeriodEndInput)
        Me.Pnl_Top.Controls.Add(Me.LabelX2)
        Me.Pnl_Top.Controls.Add(Me.PeriodStartInput)
        Me.Pnl_Top.Controls.Add(Me.LabelX1)
        Me.Pnl_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pnl_Top.Location = New System.Drawing.Point(0, 0)
        Me.Pnl_Top.Name = "Pnl_Top"
        Me.Pnl_Top.Size = New System.Drawing.Size(900, 32)
        Me.Pnl_Top.TabIndex = 0
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(6, 6)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(60, 21)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "출력기간"
        '
        'PeriodStartInput
        '
        Me.PeriodStartInput.Enabled = False
        Me.PeriodStartInput.Location = New System.Drawing.Point(70, 6)
        Me.PeriodStartInput.Name = "PeriodStartInput"
        Me.PeriodStartInput.Size = New System.Drawing.Size(110, 21)
        Me.PeriodStartInput.TabIndex = 1
        '
        'LabelX2
        '
        Me.LabelX2.Location = New System.Drawing.Point(184, 6)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(16, 21)
        Me.LabelX2.TabIndex = 2
        Me.LabelX2.Text = "~"
        '
        'PeriodEndInput
        '
        Me.PeriodEndInput.Enabled = False
        Me.PeriodEndInput.Location = New System.Drawing.Point(204, 6)
        Me.PeriodEndInput.Name = "PeriodEndInput"
        Me.PeriodEndInput.Size = New System.Drawing.Size(110, 21)
        Me.PeriodEndInput.TabIndex = 3
        '
        'chk_PrintYn
        '
        Me.chk_PrintYn.Location = New System.Drawing.Point(322, 6)
        Me.chk_PrintYn.Name = "chk_PrintYn"
        Me.chk_PrintYn.Size = New System.Drawing.Size(100, 21)
        Me.chk_PrintYn.TabIndex = 4
        Me.chk_PrintYn.Text = "기간출력"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(746, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(72, 24)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "저장"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(822, 4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(72, 24)
        Me.btnDelete.TabIndex = 6
        Me.btnDelete.Text = "삭제"
        '
        'PanelEx1
        '
        Me.PanelEx1.Controls.Add(Me.VitalSpread)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 32)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(900, 568)
        Me.PanelEx1.TabIndex = 1
        '
        'VitalSpread
        '
        Me.VitalSpread.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VitalSpread.Location = New System.Drawing.Point(0, 0)
        Me.VitalSpread.Name = "VitalSpread"
        Me.VitalSpread.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_Tpr_Sheet1})
        Me.VitalSpread.Size = New System.Drawing.Size(900, 568)
        Me.VitalSpread.TabIndex = 0
        '
        'spr_Tpr_Sheet1
        '
        Me.spr_Tpr_Sheet1.Reset()
        Me.spr_Tpr_Sheet1.SheetName = "Sheet1"
        ' Rows 0 to 55 hold a day's readings (date, day count, vitals, intake/output, signatures);
        ' each day takes four columns, and up to 16 days (15 stored plus today) are shown.
        Me.spr_Tpr_Sheet1.RowCount = 56
        Me.spr_Tpr_Sheet1.ColumnCount = 64
        ' The row labels of a day's readings (the rows that TprVitalsForm.Load.vb and TprVitalsForm.Save.vb read and write).
        For Each rowLabel In New Dictionary(Of Integer, String) From {{0, "날짜"}, {1, "입원일수"}, {2, "혈압(수축)"}, {3, "혈압(이완)"}, {4, "맥박"}, {5, "호흡"}, {6, "체온"}, {7, "측정시간"}, {8, "혈당시간"}, {9, "혈당"}, {10, "인슐린시간"}, {11, "인슐린종류"}, {12, "인슐린"}, {15, "경구섭취"}, {16, "비경구섭취"}, {17, "총섭취량"}, {19, "소변"}, {20, "대변"}, {21, "대변횟수"}, {22, "배액"}, {23, "총배설량"}, {24, "수액1"}, {25, "수액2"}, {26, "수액3"}, {27, "혼합1"}, {28, "혼합2"}, {29, "혼합3"}, {31, "아침/Tube"}, {32, "점심/Tube"}, {33, "저녁/Tube"}, {35, "CPR 시작/종료"}, {37, "산소 유지/제거"}, {38, "산소"}, {40, "인공호흡 유지/제거"}, {42, "EKG 시작/종료"}, {43, "SpO2"}, {44, "T-tube"}, {45, "L-tube"}, {46, "C-line"}, {47, "Foley"}, {48, "오더1"}, {49, "오더2"}, {50, "오더3"}, {51, "오더4"}, {52, "서명1"}, {53, "서명2"}, {54, "서명3"}}
            Me.spr_Tpr_Sheet1.Rows(rowLabel.Key).Label = rowLabel.Value
        Next
        Me.spr_Tpr_Sheet1.RowHeader.Columns(0).Width = 110.0!
        '
        'ContextMenu
        '
        Me.ContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.해당날짜기록삭제ToolStripMenuItem})
        Me.ContextMenu.Name = "ContextMenu"
        Me.ContextMenu.Size = New System.Drawing.Size(180, 26)
        '
        '해당날짜기록삭제ToolStripMenuItem
        '
        Me.해당날짜기록삭제ToolStripMenuItem.Name = "해당날짜기록삭제ToolStripMenuItem"
        Me.해당날짜기록삭제ToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.해당날짜기록삭제ToolStripMenuItem.Text = "해당날짜 기록삭제"
        '
        'TprVitalsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.Pnl_Top)
        Me.Name = "TprVitalsForm"
        Me.Size = New System.Drawing.Size(900, 600)
        Me.Pnl_Top.ResumeLayout(False)
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.VitalSpread, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_Tpr_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
