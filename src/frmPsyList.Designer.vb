<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPsyList
    Inherits System.Windows.Forms.UserControl

    'UserControl은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.dtpYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.chkGroup = New DevExpress.XtraEditors.CheckEdit()
        Me.chkIndi = New DevExpress.XtraEditors.CheckEdit()
        Me.chkAll = New DevExpress.XtraEditors.CheckEdit()
        Me.chkNode = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.sprPsyList = New FarPoint.Win.Spread.FpSpread()
        Me.sprPsyList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.dtpYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIndi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAll.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.sprPsyList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPsyList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.dtpYmd)
        Me.PanelControl1.Controls.Add(Me.chkGroup)
        Me.PanelControl1.Controls.Add(Me.chkIndi)
        Me.PanelControl1.Controls.Add(Me.chkAll)
        Me.PanelControl1.Controls.Add(Me.chkNode)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(755, 39)
        Me.PanelControl1.TabIndex = 0
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(712, 14)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(20, 14)
        Me.LabelControl2.TabIndex = 124
        Me.LabelControl2.Text = "이후"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(530, 14)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(48, 14)
        Me.LabelControl1.TabIndex = 123
        Me.LabelControl1.Text = "치료일자 :"
        '
        'dtpYmd
        '
        '
        '
        '
        Me.dtpYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpYmd.ButtonDropDown.Visible = True
        Me.dtpYmd.IsPopupCalendarOpen = False
        Me.dtpYmd.Location = New System.Drawing.Point(592, 9)
        '
        '
        '
        '
        '
        '
        Me.dtpYmd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpYmd.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd.MonthCalendar.DisplayMonth = New Date(2018, 1, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground2
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd.MonthCalendar.TodayButtonVisible = True
        Me.dtpYmd.Name = "dtpYmd"
        Me.dtpYmd.Size = New System.Drawing.Size(114, 22)
        Me.dtpYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.dtpYmd.TabIndex = 122
        Me.dtpYmd.Value = New Date(2018, 1, 24, 11, 50, 39, 0)
        '
        'chkGroup
        '
        Me.chkGroup.Location = New System.Drawing.Point(247, 10)
        Me.chkGroup.Name = "chkGroup"
        Me.chkGroup.Properties.Caption = "집단"
        Me.chkGroup.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgRadio1
        Me.chkGroup.Properties.RadioGroupIndex = 1
        Me.chkGroup.Size = New System.Drawing.Size(58, 20)
        Me.chkGroup.TabIndex = 25
        Me.chkGroup.TabStop = False
        '
        'chkIndi
        '
        Me.chkIndi.Location = New System.Drawing.Point(197, 10)
        Me.chkIndi.Name = "chkIndi"
        Me.chkIndi.Properties.Caption = "개인"
        Me.chkIndi.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgRadio1
        Me.chkIndi.Properties.RadioGroupIndex = 1
        Me.chkIndi.Size = New System.Drawing.Size(58, 20)
        Me.chkIndi.TabIndex = 24
        Me.chkIndi.TabStop = False
        '
        'chkAll
        '
        Me.chkAll.EditValue = True
        Me.chkAll.Location = New System.Drawing.Point(144, 10)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Properties.Caption = "전체"
        Me.chkAll.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgRadio1
        Me.chkAll.Properties.RadioGroupIndex = 1
        Me.chkAll.Size = New System.Drawing.Size(58, 20)
        Me.chkAll.TabIndex = 23
        '
        'chkNode
        '
        Me.chkNode.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkNode.AutoSize = True
        '
        '
        '
        Me.chkNode.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkNode.Checked = True
        Me.chkNode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNode.CheckValue = "Y"
        Me.chkNode.Location = New System.Drawing.Point(35, 12)
        Me.chkNode.Name = "chkNode"
        Me.chkNode.Size = New System.Drawing.Size(81, 18)
        Me.chkNode.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chkNode.TabIndex = 22
        Me.chkNode.Text = "내역풀림"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.sprPsyList)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(0, 39)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(755, 453)
        Me.PanelControl2.TabIndex = 1
        '
        'sprPsyList
        '
        Me.sprPsyList.AccessibleDescription = "sprPsyList, Sheet1, Row 0, Column 0"
        Me.sprPsyList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprPsyList.Font = New System.Drawing.Font("맑은 고딕", 11.0!)
        Me.sprPsyList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPsyList.Location = New System.Drawing.Point(0, 0)
        Me.sprPsyList.Name = "sprPsyList"
        Me.sprPsyList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPsyList_Sheet1})
        Me.sprPsyList.Size = New System.Drawing.Size(755, 453)
        Me.sprPsyList.TabIndex = 0
        '
        'sprPsyList_Sheet1
        '
        Me.sprPsyList_Sheet1.Reset()
        Me.sprPsyList_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprPsyList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPsyList_Sheet1.ColumnCount = 3
        Me.sprPsyList_Sheet1.RowCount = 0
        Me.sprPsyList_Sheet1.RowHeader.ColumnCount = 0
        Me.sprPsyList_Sheet1.ActiveColumnIndex = -1
        Me.sprPsyList_Sheet1.ActiveRowIndex = -1
        Me.sprPsyList_Sheet1.ColumnFooter.Columns.Default.Width = 72.0!
        Me.sprPsyList_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprPsyList_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprPsyList_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprPsyList_Sheet1.ColumnFooter.Rows.Get(0).Font = New System.Drawing.Font("맑은 고딕", 11.0!)
        Me.sprPsyList_Sheet1.ColumnFooter.Rows.Get(0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprPsyList_Sheet1.ColumnFooter.Rows.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPsyList_Sheet1.ColumnFooter.Rows.Get(0).Locked = False
        Me.sprPsyList_Sheet1.ColumnFooter.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPsyList_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprPsyList_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprPsyList_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprPsyList_Sheet1.ColumnHeader.Cells.Get(0, 0).Border = Nothing
        Me.sprPsyList_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprPsyList_Sheet1.ColumnHeader.Cells.Get(0, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprPsyList_Sheet1.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPsyList_Sheet1.ColumnHeader.Cells.Get(0, 0).Locked = False
        Me.sprPsyList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "C"
        Me.sprPsyList_Sheet1.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPsyList_Sheet1.ColumnHeader.Cells.Get(0, 1).Border = Nothing
        Me.sprPsyList_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprPsyList_Sheet1.ColumnHeader.Cells.Get(0, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprPsyList_Sheet1.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPsyList_Sheet1.ColumnHeader.Cells.Get(0, 1).Locked = False
        Me.sprPsyList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "작성일자"
        Me.sprPsyList_Sheet1.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPsyList_Sheet1.ColumnHeader.Cells.Get(0, 2).Border = Nothing
        Me.sprPsyList_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprPsyList_Sheet1.ColumnHeader.Cells.Get(0, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprPsyList_Sheet1.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPsyList_Sheet1.ColumnHeader.Cells.Get(0, 2).Locked = False
        Me.sprPsyList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "치료정보"
        Me.sprPsyList_Sheet1.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPsyList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprPsyList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprPsyList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprPsyList_Sheet1.ColumnHeader.Rows.Get(0).Font = New System.Drawing.Font("맑은 고딕", 11.0!)
        Me.sprPsyList_Sheet1.ColumnHeader.Rows.Get(0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprPsyList_Sheet1.ColumnHeader.Rows.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPsyList_Sheet1.ColumnHeader.Rows.Get(0).Locked = False
        Me.sprPsyList_Sheet1.ColumnHeader.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPsyList_Sheet1.Columns.Default.Width = 72.0!
        Me.sprPsyList_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("굴림", 9.0!)
        Me.sprPsyList_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprPsyList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPsyList_Sheet1.Columns.Get(0).Label = "C"
        Me.sprPsyList_Sheet1.Columns.Get(0).Locked = False
        Me.sprPsyList_Sheet1.Columns.Get(0).Tag = "C"
        Me.sprPsyList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPsyList_Sheet1.Columns.Get(0).Width = 21.0!
        Me.sprPsyList_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("굴림", 9.0!)
        Me.sprPsyList_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprPsyList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprPsyList_Sheet1.Columns.Get(1).Label = "작성일자"
        Me.sprPsyList_Sheet1.Columns.Get(1).Locked = False
        Me.sprPsyList_Sheet1.Columns.Get(1).Tag = "작성일자"
        Me.sprPsyList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPsyList_Sheet1.Columns.Get(1).Width = 93.0!
        Me.sprPsyList_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("굴림", 9.0!)
        Me.sprPsyList_Sheet1.Columns.Get(2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprPsyList_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprPsyList_Sheet1.Columns.Get(2).Label = "치료정보"
        Me.sprPsyList_Sheet1.Columns.Get(2).Locked = False
        Me.sprPsyList_Sheet1.Columns.Get(2).Tag = "치료정보"
        Me.sprPsyList_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPsyList_Sheet1.Columns.Get(2).Width = 601.0!
        Me.sprPsyList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprPsyList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprPsyList_Sheet1.DefaultStyle.Locked = False
        Me.sprPsyList_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprPsyList_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprPsyList_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprPsyList_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprPsyList_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprPsyList_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprPsyList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprPsyList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprPsyList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprPsyList_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprPsyList_Sheet1.Rows.Default.Height = 26.0!
        Me.sprPsyList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprPsyList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprPsyList_Sheet1.SheetCornerStyle.Locked = False
        Me.sprPsyList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPsyList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmPsyList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.PanelControl1)
        Me.Name = "frmPsyList"
        Me.Size = New System.Drawing.Size(755, 492)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.dtpYmd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIndi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAll.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.sprPsyList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPsyList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents sprPsyList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents chkNode As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkGroup As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkIndi As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkAll As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents sprPsyList_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents dtpYmd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
End Class
