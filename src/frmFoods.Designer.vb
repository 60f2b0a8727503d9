<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmFoods
    Inherits System.Windows.Forms.UserControl

    'UserControl은 구성 요소 목록을 정리하는 Dispose를 재정의합니다.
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
        Me.components = New System.ComponentModel.Container()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.btnSave = New DevComponents.DotNetBar.ButtonX()
        Me.btnAll = New DevComponents.DotNetBar.ButtonX()
        Me.BtnPrev = New DevComponents.DotNetBar.ButtonX()
        Me.sprFood = New FarPoint.Win.Spread.FpSpread()
        Me.sprFood_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.MealContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.식이취소 = New System.Windows.Forms.ToolStripMenuItem()
        Me.재입원Sep = New System.Windows.Forms.ToolStripSeparator()
        Me.재입원등록 = New System.Windows.Forms.ToolStripMenuItem()
        Me.재입원등록취소 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelEx1.SuspendLayout()
        CType(Me.sprFood, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFood_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MealContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.PanelEx1.Controls.Add(Me.btnSave)
        Me.PanelEx1.Controls.Add(Me.btnAll)
        Me.PanelEx1.Controls.Add(Me.BtnPrev)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(334, 24)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnSave.ColorTable = CType(8, DevComponents.DotNetBar.eButtonColor)
        Me.btnSave.Location = New System.Drawing.Point(193, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(37, 18)
        Me.btnSave.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "저장"
        '
        'btnAll
        '
        Me.btnAll.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAll.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnAll.ColorTable = CType(8, DevComponents.DotNetBar.eButtonColor)
        Me.btnAll.Location = New System.Drawing.Point(233, 3)
        Me.btnAll.Name = "btnAll"
        Me.btnAll.Size = New System.Drawing.Size(37, 18)
        Me.btnAll.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnAll.TabIndex = 4
        Me.btnAll.Text = "전체"
        '
        'BtnPrev
        '
        Me.BtnPrev.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPrev.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnPrev.ColorTable = CType(8, DevComponents.DotNetBar.eButtonColor)
        Me.BtnPrev.Location = New System.Drawing.Point(273, 3)
        Me.BtnPrev.Name = "BtnPrev"
        Me.BtnPrev.Size = New System.Drawing.Size(58, 18)
        Me.BtnPrev.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.BtnPrev.TabIndex = 0
        Me.BtnPrev.Text = "과거내역"
        '
        'sprFood
        '
        Me.sprFood.AccessibleDescription = "sprFood, Sheet1, Row 0, Column 0, "
        Me.sprFood.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprFood.ButtonDrawMode = CType(1, FarPoint.Win.Spread.ButtonDrawModes)
        Me.sprFood.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprFood.EditModeReplace = True
        Me.sprFood.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprFood.Location = New System.Drawing.Point(0, 24)
        Me.sprFood.Name = "sprFood"
        Me.sprFood.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprFood_Sheet1})
        Me.sprFood.Size = New System.Drawing.Size(334, 103)
        Me.sprFood.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprFood.TabIndex = 4
        Me.sprFood.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'sprFood_Sheet1
        '
        Me.sprFood_Sheet1.Reset()
        Me.sprFood_Sheet1.SheetName = "Sheet1"
        Me.sprFood_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprFood_Sheet1.ColumnCount = 14
        Me.sprFood_Sheet1.RowCount = 4
        Me.sprFood_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprFood_Sheet1.ColumnFooter.Columns.Default.VisualStyles = CType(0, FarPoint.Win.VisualStyles)
        Me.sprFood_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprFood_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprFood_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprFood_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprFood_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprFood_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprFood_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = CType(0, FarPoint.Win.VisualStyles)
        Me.sprFood_Sheet1.ColumnFooter.Rows.Default.VisualStyles = CType(0, FarPoint.Win.VisualStyles)
        Me.sprFood_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprFood_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprFood_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprFood_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprFood_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprFood_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprFood_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = CType(0, FarPoint.Win.VisualStyles)
        Me.sprFood_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "식이"
        Me.sprFood_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "보호자"
        Me.sprFood_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "칼로리"
        Me.sprFood_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "참고사항"
        Me.sprFood_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "사용자"
        Me.sprFood_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "C"
        Me.sprFood_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "blAuto"
        Me.sprFood_Sheet1.ColumnHeader.Cells.Get(0, 7).ColumnSpan = 2
        Me.sprFood_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "이전식이"
        Me.sprFood_Sheet1.ColumnHeader.Cells.Get(0, 9).ColumnSpan = 2
        Me.sprFood_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "이전보호자"
        Me.sprFood_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "이전칼로리"
        Me.sprFood_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "이전참고"
        Me.sprFood_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "재입원"
        Me.sprFood_Sheet1.ColumnHeader.Columns.Default.VisualStyles = CType(0, FarPoint.Win.VisualStyles)
        Me.sprFood_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprFood_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprFood_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprFood_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprFood_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprFood_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprFood_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = CType(0, FarPoint.Win.VisualStyles)
        Me.sprFood_Sheet1.ColumnHeader.Rows.Default.VisualStyles = CType(0, FarPoint.Win.VisualStyles)
        ComboBoxCellType1.AllowEditorVerticalAlign = True
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Editable = True
        Me.sprFood_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprFood_Sheet1.Columns.Get(0).Label = "식이"
        Me.sprFood_Sheet1.Columns.Get(0).Tag = "식이"
        ComboBoxCellType2.AllowEditorVerticalAlign = True
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Editable = True
        Me.sprFood_Sheet1.Columns.Get(1).CellType = ComboBoxCellType2
        Me.sprFood_Sheet1.Columns.Get(1).Label = "보호자"
        Me.sprFood_Sheet1.Columns.Get(1).Tag = "보호자"
        ComboBoxCellType3.AllowEditorVerticalAlign = True
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Editable = True
        Me.sprFood_Sheet1.Columns.Get(2).CellType = ComboBoxCellType3
        Me.sprFood_Sheet1.Columns.Get(2).Label = "칼로리"
        Me.sprFood_Sheet1.Columns.Get(2).Tag = "칼로리"
        Me.sprFood_Sheet1.Columns.Get(2).Width = 45.0!
        ComboBoxCellType4.AllowEditorVerticalAlign = True
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Editable = True
        Me.sprFood_Sheet1.Columns.Get(3).CellType = ComboBoxCellType4
        Me.sprFood_Sheet1.Columns.Get(3).Label = "참고사항"
        Me.sprFood_Sheet1.Columns.Get(3).Tag = "참고사항"
        Me.sprFood_Sheet1.Columns.Get(3).Width = 130.0!
        Me.sprFood_Sheet1.Columns.Get(4).Label = "사용자"
        Me.sprFood_Sheet1.Columns.Get(4).Tag = "사용자"
        Me.sprFood_Sheet1.Columns.Get(5).Label = "C"
        Me.sprFood_Sheet1.Columns.Get(5).Tag = "C"
        Me.sprFood_Sheet1.Columns.Get(5).Width = 20.0!
        Me.sprFood_Sheet1.Columns.Get(6).Label = "blAuto"
        Me.sprFood_Sheet1.Columns.Get(6).Tag = "blAuto"
        Me.sprFood_Sheet1.Columns.Get(7).Label = "이전식이"
        Me.sprFood_Sheet1.Columns.Get(7).Tag = "이전식이코드"
        Me.sprFood_Sheet1.Columns.Get(8).Tag = "이전식이명칭"
        Me.sprFood_Sheet1.Columns.Get(9).Label = "이전보호자"
        Me.sprFood_Sheet1.Columns.Get(9).Tag = "이전보호자코드"
        Me.sprFood_Sheet1.Columns.Get(10).Tag = "이전보호자명칭"
        Me.sprFood_Sheet1.Columns.Get(11).Label = "이전칼로리"
        Me.sprFood_Sheet1.Columns.Get(11).Tag = "이전칼로리"
        Me.sprFood_Sheet1.Columns.Get(11).Width = 70.0!
        Me.sprFood_Sheet1.Columns.Get(12).Label = "이전참고"
        Me.sprFood_Sheet1.Columns.Get(12).Tag = "이전참고"
        Me.sprFood_Sheet1.Columns.Get(12).Width = 130.0!
        Me.sprFood_Sheet1.Columns.Get(13).CellType = TextCellType1
        Me.sprFood_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprFood_Sheet1.Columns.Get(13).Label = "재입원"
        Me.sprFood_Sheet1.Columns.Get(13).Locked = True
        Me.sprFood_Sheet1.Columns.Get(13).Tag = "재입원"
        Me.sprFood_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFood_Sheet1.Columns.Get(13).Width = 33.0!
        Me.sprFood_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprFood_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprFood_Sheet1.DefaultStyle.Locked = False
        Me.sprFood_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprFood_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprFood_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprFood_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprFood_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprFood_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprFood_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprFood_Sheet1.FilterBar.DefaultStyle.VisualStyles = CType(0, FarPoint.Win.VisualStyles)
        Me.sprFood_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprFood_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprFood_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprFood_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprFood_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprFood_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprFood_Sheet1.FilterBarHeaderStyle.VisualStyles = CType(0, FarPoint.Win.VisualStyles)
        Me.sprFood_Sheet1.Protect = True
        Me.sprFood_Sheet1.RowHeader.Cells.Get(0, 0).Value = "아침"
        Me.sprFood_Sheet1.RowHeader.Cells.Get(1, 0).Value = "점심"
        Me.sprFood_Sheet1.RowHeader.Cells.Get(2, 0).Value = "저녁"
        Me.sprFood_Sheet1.RowHeader.Cells.Get(3, 0).Value = "기타"
        Me.sprFood_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprFood_Sheet1.RowHeader.Columns.Default.VisualStyles = CType(0, FarPoint.Win.VisualStyles)
        Me.sprFood_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprFood_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprFood_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprFood_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprFood_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprFood_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprFood_Sheet1.RowHeader.DefaultStyle.VisualStyles = CType(0, FarPoint.Win.VisualStyles)
        Me.sprFood_Sheet1.RowHeader.Rows.Default.VisualStyles = CType(0, FarPoint.Win.VisualStyles)
        Me.sprFood_Sheet1.RowHeader.Rows.Get(0).Label = "아침"
        Me.sprFood_Sheet1.RowHeader.Rows.Get(0).Tag = "아침"
        Me.sprFood_Sheet1.RowHeader.Rows.Get(1).Label = "점심"
        Me.sprFood_Sheet1.RowHeader.Rows.Get(1).Tag = "점심"
        Me.sprFood_Sheet1.RowHeader.Rows.Get(2).Label = "저녁"
        Me.sprFood_Sheet1.RowHeader.Rows.Get(2).Tag = "저녁"
        Me.sprFood_Sheet1.RowHeader.Rows.Get(3).Label = "기타"
        Me.sprFood_Sheet1.RowHeader.Rows.Get(3).Tag = "기타"
        Me.sprFood_Sheet1.Rows.Get(0).Label = "아침"
        Me.sprFood_Sheet1.Rows.Get(0).Tag = "아침"
        Me.sprFood_Sheet1.Rows.Get(1).Label = "점심"
        Me.sprFood_Sheet1.Rows.Get(1).Tag = "점심"
        Me.sprFood_Sheet1.Rows.Get(2).Label = "저녁"
        Me.sprFood_Sheet1.Rows.Get(2).Tag = "저녁"
        Me.sprFood_Sheet1.Rows.Get(3).Label = "기타"
        Me.sprFood_Sheet1.Rows.Get(3).Tag = "기타"
        Me.sprFood_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprFood_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprFood_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprFood_Sheet1.SheetCornerStyle.Locked = False
        Me.sprFood_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprFood_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprFood_Sheet1.SheetCornerStyle.VisualStyles = CType(0, FarPoint.Win.VisualStyles)
        Me.sprFood_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'MealContextMenu
        '
        Me.MealContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.식이취소, Me.재입원Sep, Me.재입원등록, Me.재입원등록취소})
        Me.MealContextMenu.Name = "MealContextMenu"
        Me.MealContextMenu.Size = New System.Drawing.Size(159, 76)
        '
        '식이취소
        '
        Me.식이취소.Name = "식이취소"
        Me.식이취소.Size = New System.Drawing.Size(158, 22)
        Me.식이취소.Text = "식이취소"
        '
        '재입원Sep
        '
        Me.재입원Sep.Name = "재입원Sep"
        Me.재입원Sep.Size = New System.Drawing.Size(155, 6)
        '
        '재입원등록
        '
        Me.재입원등록.Name = "재입원등록"
        Me.재입원등록.Size = New System.Drawing.Size(158, 22)
        Me.재입원등록.Text = "재입원등록"
        '
        '재입원등록취소
        '
        Me.재입원등록취소.Name = "재입원등록취소"
        Me.재입원등록취소.Size = New System.Drawing.Size(158, 22)
        Me.재입원등록취소.Text = "재입원등록취소"
        '
        'frmFoods
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.sprFood)
        Me.Controls.Add(Me.PanelEx1)
        Me.Name = "frmFoods"
        Me.Size = New System.Drawing.Size(334, 127)
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.sprFood, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFood_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MealContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents BtnPrev As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnAll As DevComponents.DotNetBar.ButtonX
    Friend WithEvents sprFood As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprFood_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents MealContextMenu As ContextMenuStrip
    Friend WithEvents 식이취소 As ToolStripMenuItem
    Friend WithEvents 재입원등록 As ToolStripMenuItem
    Friend WithEvents 재입원Sep As ToolStripSeparator
    Friend WithEvents 재입원등록취소 As ToolStripMenuItem
    Public WithEvents btnSave As DevComponents.DotNetBar.ButtonX
End Class
