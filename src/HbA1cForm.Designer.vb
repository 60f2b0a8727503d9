<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HbA1cForm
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
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ResultSpread = New FarPoint.Win.Spread.FpSpread()
        Me.spr_HbA1c_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnSearch_HbA1c = New DevComponents.DotNetBar.ButtonX()
        Me.EndDateInput = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dtiSymd_HbA1c = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        CType(Me.ResultSpread, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_HbA1c_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.EndDateInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtiSymd_HbA1c, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ResultSpread
        '
        Me.ResultSpread.AccessibleDescription = "ResultSpread, Sheet1, Row 0, Column 0"
        Me.ResultSpread.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ResultSpread.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.ResultSpread.Location = New System.Drawing.Point(0, 31)
        Me.ResultSpread.Name = "ResultSpread"
        Me.ResultSpread.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_HbA1c_Sheet1})
        Me.ResultSpread.Size = New System.Drawing.Size(414, 174)
        Me.ResultSpread.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.ResultSpread.TabIndex = 3
        '
        'spr_HbA1c_Sheet1
        '
        Me.spr_HbA1c_Sheet1.Reset()
        Me.spr_HbA1c_Sheet1.SheetName = "Sheet1"
        Me.spr_HbA1c_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_HbA1c_Sheet1.ColumnCount = 4
        Me.spr_HbA1c_Sheet1.RowCount = 1
        Me.spr_HbA1c_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.[Default]
        Me.spr_HbA1c_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_HbA1c_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_HbA1c_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HbA1c_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.spr_HbA1c_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.spr_HbA1c_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HbA1c_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_HbA1c_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_HbA1c_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HbA1c_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.spr_HbA1c_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.spr_HbA1c_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        '컬럼헤더 설정
        Me.spr_HbA1c_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "측정일자"
        Me.spr_HbA1c_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "코드"
        Me.spr_HbA1c_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "결과"
        Me.spr_HbA1c_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "정상범위"
        Me.spr_HbA1c_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_HbA1c_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_HbA1c_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HbA1c_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.spr_HbA1c_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.spr_HbA1c_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HbA1c_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_HbA1c_Sheet1.Columns.Get(0).Label = "측정일자"
        Me.spr_HbA1c_Sheet1.Columns.Get(0).Tag = "측정일자"
        Me.spr_HbA1c_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HbA1c_Sheet1.Columns.Get(0).Width = 80.0!
        Me.spr_HbA1c_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_HbA1c_Sheet1.Columns.Get(1).Label = "코드"
        Me.spr_HbA1c_Sheet1.Columns.Get(1).Tag = "코드"
        Me.spr_HbA1c_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HbA1c_Sheet1.Columns.Get(1).Width = 80.0!
        Me.spr_HbA1c_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_HbA1c_Sheet1.Columns.Get(2).Label = "결과"
        Me.spr_HbA1c_Sheet1.Columns.Get(2).Tag = "결과"
        Me.spr_HbA1c_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HbA1c_Sheet1.Columns.Get(2).Width = 80.0!
        Me.spr_HbA1c_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_HbA1c_Sheet1.Columns.Get(3).Label = "정상범위"
        Me.spr_HbA1c_Sheet1.Columns.Get(3).Tag = "정상범위"
        Me.spr_HbA1c_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_HbA1c_Sheet1.Columns.Get(3).Width = 80.0!
        Me.spr_HbA1c_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_HbA1c_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_HbA1c_Sheet1.DefaultStyle.Locked = False
        Me.spr_HbA1c_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.spr_HbA1c_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_HbA1c_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_HbA1c_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HbA1c_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.spr_HbA1c_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.spr_HbA1c_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HbA1c_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_HbA1c_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_HbA1c_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HbA1c_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.spr_HbA1c_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.spr_HbA1c_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HbA1c_Sheet1.Protect = True
        Me.spr_HbA1c_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_HbA1c_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_HbA1c_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_HbA1c_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HbA1c_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.spr_HbA1c_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.spr_HbA1c_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HbA1c_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_HbA1c_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_HbA1c_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_HbA1c_Sheet1.SheetCornerStyle.Locked = False
        Me.spr_HbA1c_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.spr_HbA1c_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_HbA1c_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.btnSearch_HbA1c)
        Me.Panel4.Controls.Add(Me.EndDateInput)
        Me.Panel4.Controls.Add(Me.dtiSymd_HbA1c)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(414, 31)
        Me.Panel4.TabIndex = 2
        '
        'btnSearch_HbA1c
        '
        Me.btnSearch_HbA1c.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSearch_HbA1c.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch_HbA1c.BackColor = System.Drawing.SystemColors.Highlight
        Me.btnSearch_HbA1c.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btnSearch_HbA1c.Location = New System.Drawing.Point(359, 5)
        Me.btnSearch_HbA1c.Name = "btnSearch_HbA1c"
        Me.btnSearch_HbA1c.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnSearch_HbA1c.Size = New System.Drawing.Size(49, 21)
        Me.btnSearch_HbA1c.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSearch_HbA1c.TabIndex = 62
        Me.btnSearch_HbA1c.Text = "조회"
        Me.btnSearch_HbA1c.TextColor = System.Drawing.Color.White
        '
        'EndDateInput
        '
        Me.EndDateInput.AllowEmptyState = False
        Me.EndDateInput.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.EndDateInput.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.EndDateInput.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.EndDateInput.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.EndDateInput.ButtonDropDown.Visible = True
        Me.EndDateInput.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        '
        '
        '
        Me.EndDateInput.IsPopupCalendarOpen = False
        Me.EndDateInput.Location = New System.Drawing.Point(233, 5)
        '
        '
        '
        '
        '
        '
        Me.EndDateInput.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.EndDateInput.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.EndDateInput.MonthCalendar.ClearButtonVisible = True
        Me.EndDateInput.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.EndDateInput.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.EndDateInput.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.EndDateInput.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.EndDateInput.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.EndDateInput.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.EndDateInput.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.EndDateInput.MonthCalendar.DisplayMonth = New Date(2019, 4, 1, 0, 0, 0, 0)
        Me.EndDateInput.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.EndDateInput.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.EndDateInput.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.EndDateInput.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.EndDateInput.MonthCalendar.TodayButtonVisible = True
        Me.EndDateInput.Name = "EndDateInput"
        Me.EndDateInput.Size = New System.Drawing.Size(120, 21)
        Me.EndDateInput.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.EndDateInput.TabIndex = 1
        '
        'dtiSymd_HbA1c
        '
        Me.dtiSymd_HbA1c.AllowEmptyState = False
        Me.dtiSymd_HbA1c.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.dtiSymd_HbA1c.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiSymd_HbA1c.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiSymd_HbA1c.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiSymd_HbA1c.ButtonDropDown.Visible = True
        Me.dtiSymd_HbA1c.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        '
        '
        '
        Me.dtiSymd_HbA1c.IsPopupCalendarOpen = False
        Me.dtiSymd_HbA1c.Location = New System.Drawing.Point(107, 5)
        '
        '
        '
        '
        '
        '
        Me.dtiSymd_HbA1c.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiSymd_HbA1c.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiSymd_HbA1c.MonthCalendar.ClearButtonVisible = True
        Me.dtiSymd_HbA1c.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiSymd_HbA1c.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiSymd_HbA1c.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiSymd_HbA1c.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiSymd_HbA1c.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiSymd_HbA1c.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiSymd_HbA1c.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiSymd_HbA1c.MonthCalendar.DisplayMonth = New Date(2019, 4, 1, 0, 0, 0, 0)
        Me.dtiSymd_HbA1c.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiSymd_HbA1c.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiSymd_HbA1c.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiSymd_HbA1c.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiSymd_HbA1c.MonthCalendar.TodayButtonVisible = True
        Me.dtiSymd_HbA1c.Name = "dtiSymd_HbA1c"
        Me.dtiSymd_HbA1c.Size = New System.Drawing.Size(120, 21)
        Me.dtiSymd_HbA1c.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtiSymd_HbA1c.TabIndex = 0
        '
        'HbA1cForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ResultSpread)
        Me.Controls.Add(Me.Panel4)
        Me.Name = "HbA1cForm"
        Me.Size = New System.Drawing.Size(414, 205)
        CType(Me.ResultSpread, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_HbA1c_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        CType(Me.EndDateInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtiSymd_HbA1c, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ResultSpread As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_HbA1c_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnSearch_HbA1c As DevComponents.DotNetBar.ButtonX
    Friend WithEvents EndDateInput As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents dtiSymd_HbA1c As DevComponents.Editors.DateTimeAdv.DateTimeInput
End Class
