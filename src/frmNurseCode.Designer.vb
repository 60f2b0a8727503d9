<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNurseCode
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
        Me.components = New System.ComponentModel.Container()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.TopPanel = New System.Windows.Forms.Panel()
        Me.sprCode = New FarPoint.Win.Spread.FpSpread()
        Me.sprCode_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprCode_Sheet2 = New FarPoint.Win.Spread.SheetView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtSearch = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cmbSearch = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.pnlCode = New System.Windows.Forms.Panel()
        Me.txtCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.chkNode = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.chk_NuresPro = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_NuresAct = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkInNursing = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkOutNursing = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.TreePanel = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.sprCode1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprCode1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.txtSearch1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.cmbSearch1 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.txtCode1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.tv = New System.Windows.Forms.TreeView()
        Me.ctms1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.간호기록전송 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctmsCheck = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.기본체크항목설정ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlChkEntry = New DevExpress.XtraEditors.PanelControl()
        Me.TopPanel.SuspendLayout()
        CType(Me.sprCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCode_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCode_Sheet2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlCode.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        Me.TreePanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.sprCode1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCode1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.ctms1.SuspendLayout()
        Me.ctmsCheck.SuspendLayout()
        CType(Me.pnlChkEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlChkEntry.SuspendLayout()
        Me.SuspendLayout()
        '
        'TopPanel
        '
        Me.TopPanel.Controls.Add(Me.sprCode)
        Me.TopPanel.Controls.Add(Me.Panel2)
        Me.TopPanel.Controls.Add(Me.PanelEx1)
        Me.TopPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopPanel.Name = "TopPanel"
        Me.TopPanel.Size = New System.Drawing.Size(351, 494)
        Me.TopPanel.TabIndex = 16
        '
        'sprCode
        '
        Me.sprCode.AccessibleDescription = "sprCode, Sheet2, Row 0, Column 0"
        Me.sprCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprCode.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprCode.Location = New System.Drawing.Point(0, 53)
        Me.sprCode.Name = "sprCode"
        Me.sprCode.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCode_Sheet1, Me.sprCode_Sheet2})
        Me.sprCode.Size = New System.Drawing.Size(351, 441)
        Me.sprCode.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprCode.TabIndex = 18
        Me.sprCode.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        '
        'sprCode_Sheet1
        '
        Me.sprCode_Sheet1.Reset()
        Me.sprCode_Sheet1.SheetName = "Sheet1"
        '수식 보호는 Visual Basic을 사용하여 설정됩니다.
        'Formulas and protection are set using Visual Basic.
        'Formulas and protection are set using Visual Basic.
        Me.sprCode_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCode_Sheet1.ColumnCount = 6
        Me.sprCode_Sheet1.RowCount = 1
        Me.sprCode_Sheet1.RowHeader.ColumnCount = 0
        Me.sprCode_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprCode_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 4
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "내용"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = " "
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = " "
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = " "
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "이름"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "코드"
        Me.sprCode_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.Columns.Get(0).Label = "내용"
        Me.sprCode_Sheet1.Columns.Get(0).Locked = False
        Me.sprCode_Sheet1.Columns.Get(0).Tag = "L"
        Me.sprCode_Sheet1.Columns.Get(0).Width = 18.0!
        TextCellType1.MaxLength = 10000
        TextCellType1.Multiline = True
        TextCellType1.ReadOnly = True
        TextCellType1.WordWrap = True
        Me.sprCode_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.sprCode_Sheet1.Columns.Get(1).Label = " "
        Me.sprCode_Sheet1.Columns.Get(1).Locked = False
        Me.sprCode_Sheet1.Columns.Get(1).Tag = "M"
        Me.sprCode_Sheet1.Columns.Get(1).Width = 18.0!
        TextCellType2.MaxLength = 10000
        TextCellType2.Multiline = True
        TextCellType2.ReadOnly = True
        TextCellType2.WordWrap = True
        Me.sprCode_Sheet1.Columns.Get(2).CellType = TextCellType2
        Me.sprCode_Sheet1.Columns.Get(2).Label = " "
        Me.sprCode_Sheet1.Columns.Get(2).Locked = False
        Me.sprCode_Sheet1.Columns.Get(2).Tag = "S"
        Me.sprCode_Sheet1.Columns.Get(2).Width = 18.0!
        TextCellType3.MaxLength = 10000
        TextCellType3.Multiline = True
        TextCellType3.ReadOnly = True
        TextCellType3.WordWrap = True
        Me.sprCode_Sheet1.Columns.Get(3).CellType = TextCellType3
        Me.sprCode_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCode_Sheet1.Columns.Get(3).Label = " "
        Me.sprCode_Sheet1.Columns.Get(3).Tag = "내용"
        Me.sprCode_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(3).Width = 220.0!
        TextCellType4.Multiline = True
        TextCellType4.ReadOnly = True
        TextCellType4.WordWrap = True
        Me.sprCode_Sheet1.Columns.Get(4).CellType = TextCellType4
        Me.sprCode_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCode_Sheet1.Columns.Get(4).Label = "이름"
        Me.sprCode_Sheet1.Columns.Get(4).Locked = True
        Me.sprCode_Sheet1.Columns.Get(4).Tag = "이름"
        Me.sprCode_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        TextCellType5.Multiline = True
        TextCellType5.ReadOnly = True
        TextCellType5.WordWrap = True
        Me.sprCode_Sheet1.Columns.Get(5).CellType = TextCellType5
        Me.sprCode_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCode_Sheet1.Columns.Get(5).Label = "코드"
        Me.sprCode_Sheet1.Columns.Get(5).Locked = True
        Me.sprCode_Sheet1.Columns.Get(5).Tag = "코드"
        Me.sprCode_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprCode_Sheet1.Columns.Get(5).Width = 70.0!
        Me.sprCode_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.DefaultStyle.Locked = False
        Me.sprCode_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprCode_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprCode_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.Protect = True
        Me.sprCode_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprCode_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.Rows.Default.Height = 18.0!
        Me.sprCode_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.SheetCornerStyle.Locked = False
        Me.sprCode_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprCode_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprCode_Sheet2
        '
        Me.sprCode_Sheet2.Reset()
        Me.sprCode_Sheet2.SheetName = "Sheet2"
        '수식 보호는 Visual Basic을 사용하여 설정됩니다.
        'Formulas and protection are set using Visual Basic.
        'Formulas and protection are set using Visual Basic.
        Me.sprCode_Sheet2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCode_Sheet2.ColumnCount = 7
        Me.sprCode_Sheet2.RowCount = 1
        Me.sprCode_Sheet2.RowHeader.ColumnCount = 0
        Me.sprCode_Sheet2.ActiveColumnIndex = 6
        Me.sprCode_Sheet2.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprCode_Sheet2.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet2.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet2.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet2.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet2.ColumnFooter.DefaultStyle.Locked = False
        Me.sprCode_Sheet2.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprCode_Sheet2.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet2.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet2.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet2.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet2.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet2.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet2.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprCode_Sheet2.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprCode_Sheet2.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet2.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet2.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 4
        Me.sprCode_Sheet2.ColumnHeader.Cells.Get(0, 0).Value = "간호문제"
        Me.sprCode_Sheet2.ColumnHeader.Cells.Get(0, 1).Value = " "
        Me.sprCode_Sheet2.ColumnHeader.Cells.Get(0, 2).Value = " "
        Me.sprCode_Sheet2.ColumnHeader.Cells.Get(0, 3).Value = " "
        Me.sprCode_Sheet2.ColumnHeader.Cells.Get(0, 4).Value = "간호활동"
        Me.sprCode_Sheet2.ColumnHeader.Cells.Get(0, 5).Value = "이름"
        Me.sprCode_Sheet2.ColumnHeader.Cells.Get(0, 6).Value = "코드"
        Me.sprCode_Sheet2.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet2.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet2.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet2.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet2.ColumnHeader.DefaultStyle.Locked = False
        Me.sprCode_Sheet2.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprCode_Sheet2.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet2.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet2.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet2.Columns.Get(0).Label = "간호문제"
        Me.sprCode_Sheet2.Columns.Get(0).Locked = False
        Me.sprCode_Sheet2.Columns.Get(0).Tag = "L"
        Me.sprCode_Sheet2.Columns.Get(0).Width = 18.0!
        TextCellType6.MaxLength = 10000
        TextCellType6.Multiline = True
        TextCellType6.ReadOnly = True
        TextCellType6.WordWrap = True
        Me.sprCode_Sheet2.Columns.Get(1).CellType = TextCellType6
        Me.sprCode_Sheet2.Columns.Get(1).Label = " "
        Me.sprCode_Sheet2.Columns.Get(1).Locked = False
        Me.sprCode_Sheet2.Columns.Get(1).Tag = "M"
        Me.sprCode_Sheet2.Columns.Get(1).Width = 18.0!
        TextCellType7.MaxLength = 10000
        TextCellType7.Multiline = True
        TextCellType7.ReadOnly = True
        TextCellType7.WordWrap = True
        Me.sprCode_Sheet2.Columns.Get(2).CellType = TextCellType7
        Me.sprCode_Sheet2.Columns.Get(2).Label = " "
        Me.sprCode_Sheet2.Columns.Get(2).Locked = False
        Me.sprCode_Sheet2.Columns.Get(2).Tag = "S"
        Me.sprCode_Sheet2.Columns.Get(2).Width = 18.0!
        TextCellType8.MaxLength = 10000
        TextCellType8.Multiline = True
        TextCellType8.ReadOnly = True
        TextCellType8.WordWrap = True
        Me.sprCode_Sheet2.Columns.Get(3).CellType = TextCellType8
        Me.sprCode_Sheet2.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCode_Sheet2.Columns.Get(3).Label = " "
        Me.sprCode_Sheet2.Columns.Get(3).Tag = "내용"
        Me.sprCode_Sheet2.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet2.Columns.Get(3).Width = 132.0!
        Me.sprCode_Sheet2.Columns.Get(4).Label = "간호활동"
        Me.sprCode_Sheet2.Columns.Get(4).Tag = "내용2"
        Me.sprCode_Sheet2.Columns.Get(4).Width = 146.0!
        TextCellType9.Multiline = True
        TextCellType9.ReadOnly = True
        TextCellType9.WordWrap = True
        Me.sprCode_Sheet2.Columns.Get(5).CellType = TextCellType9
        Me.sprCode_Sheet2.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCode_Sheet2.Columns.Get(5).Label = "이름"
        Me.sprCode_Sheet2.Columns.Get(5).Locked = True
        Me.sprCode_Sheet2.Columns.Get(5).Tag = "이름"
        Me.sprCode_Sheet2.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        TextCellType10.Multiline = True
        TextCellType10.ReadOnly = True
        TextCellType10.WordWrap = True
        Me.sprCode_Sheet2.Columns.Get(6).CellType = TextCellType10
        Me.sprCode_Sheet2.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCode_Sheet2.Columns.Get(6).Label = "코드"
        Me.sprCode_Sheet2.Columns.Get(6).Locked = True
        Me.sprCode_Sheet2.Columns.Get(6).Tag = "코드"
        Me.sprCode_Sheet2.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprCode_Sheet2.Columns.Get(6).Width = 70.0!
        Me.sprCode_Sheet2.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet2.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet2.DefaultStyle.Locked = False
        Me.sprCode_Sheet2.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprCode_Sheet2.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet2.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet2.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet2.FilterBar.DefaultStyle.Locked = False
        Me.sprCode_Sheet2.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprCode_Sheet2.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet2.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet2.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet2.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet2.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet2.FilterBarHeaderStyle.Locked = False
        Me.sprCode_Sheet2.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprCode_Sheet2.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet2.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet2.Protect = True
        Me.sprCode_Sheet2.RowHeader.Columns.Default.Resizable = False
        Me.sprCode_Sheet2.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet2.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet2.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet2.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet2.RowHeader.DefaultStyle.Locked = False
        Me.sprCode_Sheet2.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprCode_Sheet2.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet2.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet2.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet2.Rows.Default.Height = 18.0!
        Me.sprCode_Sheet2.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet2.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet2.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet2.SheetCornerStyle.Locked = False
        Me.sprCode_Sheet2.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprCode_Sheet2.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet2.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode_Sheet2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.pnlCode)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 26)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(351, 27)
        Me.Panel2.TabIndex = 17
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.txtSearch)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(96, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(143, 27)
        Me.Panel4.TabIndex = 18
        '
        'txtSearch
        '
        Me.txtSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtSearch.Border.Class = "TextBoxBorder"
        Me.txtSearch.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSearch.Location = New System.Drawing.Point(2, 3)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.PreventEnterBeep = True
        Me.txtSearch.Size = New System.Drawing.Size(139, 21)
        Me.txtSearch.TabIndex = 10
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cmbSearch)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(96, 27)
        Me.Panel3.TabIndex = 17
        '
        'cmbSearch
        '
        Me.cmbSearch.DisplayMember = "Text"
        Me.cmbSearch.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbSearch.FormattingEnabled = True
        Me.cmbSearch.ItemHeight = 15
        Me.cmbSearch.Location = New System.Drawing.Point(3, 3)
        Me.cmbSearch.Name = "cmbSearch"
        Me.cmbSearch.Size = New System.Drawing.Size(89, 21)
        Me.cmbSearch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmbSearch.TabIndex = 9
        '
        'pnlCode
        '
        Me.pnlCode.Controls.Add(Me.txtCode)
        Me.pnlCode.Controls.Add(Me.Label1)
        Me.pnlCode.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlCode.Location = New System.Drawing.Point(239, 0)
        Me.pnlCode.Name = "pnlCode"
        Me.pnlCode.Size = New System.Drawing.Size(112, 27)
        Me.pnlCode.TabIndex = 16
        '
        'txtCode
        '
        '
        '
        '
        Me.txtCode.Border.Class = "TextBoxBorder"
        Me.txtCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCode.Location = New System.Drawing.Point(35, 3)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.PreventEnterBeep = True
        Me.txtCode.Size = New System.Drawing.Size(74, 21)
        Me.txtCode.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "코드"
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.chkNode)
        Me.PanelEx1.Controls.Add(Me.StackPanel1)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(351, 26)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 16
        '
        'chkNode
        '
        Me.chkNode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkNode.AutoSize = True
        '
        '
        '
        Me.chkNode.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkNode.Location = New System.Drawing.Point(268, 4)
        Me.chkNode.Name = "chkNode"
        Me.chkNode.Size = New System.Drawing.Size(76, 18)
        Me.chkNode.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chkNode.TabIndex = 22
        Me.chkNode.Text = "내역풀림"
        Me.chkNode.TextColor = System.Drawing.Color.Blue
        '
        'StackPanel1
        '
        Me.StackPanel1.Controls.Add(Me.pnlChkEntry)
        Me.StackPanel1.Controls.Add(Me.chkInNursing)
        Me.StackPanel1.Controls.Add(Me.chkOutNursing)
        Me.StackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel1.Location = New System.Drawing.Point(0, 0)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Size = New System.Drawing.Size(351, 26)
        Me.StackPanel1.TabIndex = 23
        '
        'chk_NuresPro
        '
        Me.chk_NuresPro.AutoSize = True
        '
        '
        '
        Me.chk_NuresPro.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_NuresPro.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chk_NuresPro.Checked = True
        Me.chk_NuresPro.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_NuresPro.CheckValue = "Y"
        Me.chk_NuresPro.Location = New System.Drawing.Point(3, 3)
        Me.chk_NuresPro.Name = "chk_NuresPro"
        Me.chk_NuresPro.Size = New System.Drawing.Size(76, 18)
        Me.chk_NuresPro.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chk_NuresPro.TabIndex = 2
        Me.chk_NuresPro.Text = "간호문제"
        '
        'chk_NuresAct
        '
        Me.chk_NuresAct.AutoSize = True
        '
        '
        '
        Me.chk_NuresAct.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_NuresAct.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chk_NuresAct.Location = New System.Drawing.Point(80, 3)
        Me.chk_NuresAct.Name = "chk_NuresAct"
        Me.chk_NuresAct.Size = New System.Drawing.Size(76, 18)
        Me.chk_NuresAct.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chk_NuresAct.TabIndex = 3
        Me.chk_NuresAct.Text = "간호활동"
        '
        'chkInNursing
        '
        Me.chkInNursing.AutoSize = True
        '
        '
        '
        Me.chkInNursing.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkInNursing.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkInNursing.Location = New System.Drawing.Point(156, 4)
        Me.chkInNursing.Name = "chkInNursing"
        Me.chkInNursing.Size = New System.Drawing.Size(105, 18)
        Me.chkInNursing.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chkInNursing.TabIndex = 5
        Me.chkInNursing.Text = "병동 간호기록"
        Me.chkInNursing.Visible = False
        '
        'chkOutNursing
        '
        Me.chkOutNursing.AutoSize = True
        '
        '
        '
        Me.chkOutNursing.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkOutNursing.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chkOutNursing.Checked = True
        Me.chkOutNursing.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOutNursing.CheckValue = "Y"
        Me.chkOutNursing.Location = New System.Drawing.Point(267, 4)
        Me.chkOutNursing.Name = "chkOutNursing"
        Me.chkOutNursing.Size = New System.Drawing.Size(105, 18)
        Me.chkOutNursing.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chkOutNursing.TabIndex = 4
        Me.chkOutNursing.Text = "외래 간호기록"
        Me.chkOutNursing.Visible = False
        '
        'TreePanel
        '
        Me.TreePanel.Controls.Add(Me.Panel1)
        Me.TreePanel.Controls.Add(Me.Splitter1)
        Me.TreePanel.Controls.Add(Me.tv)
        Me.TreePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreePanel.Location = New System.Drawing.Point(0, 494)
        Me.TreePanel.Name = "TreePanel"
        Me.TreePanel.Size = New System.Drawing.Size(351, 455)
        Me.TreePanel.TabIndex = 17
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.sprCode1)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 103)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(351, 352)
        Me.Panel1.TabIndex = 2
        '
        'sprCode1
        '
        Me.sprCode1.AccessibleDescription = "sprCode1, Sheet1, Row 0, Column 0, "
        Me.sprCode1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprCode1.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprCode1.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprCode1.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprCode1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprCode1.Location = New System.Drawing.Point(0, 27)
        Me.sprCode1.Name = "sprCode1"
        Me.sprCode1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCode1_Sheet1})
        Me.sprCode1.Size = New System.Drawing.Size(351, 325)
        Me.sprCode1.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprCode1.TabIndex = 21
        Me.sprCode1.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprCode1.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprCode1.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        '
        'sprCode1_Sheet1
        '
        Me.sprCode1_Sheet1.Reset()
        Me.sprCode1_Sheet1.SheetName = "Sheet1"
        '수식 보호는 Visual Basic을 사용하여 설정됩니다.
        'Formulas and protection are set using Visual Basic.
        'Formulas and protection are set using Visual Basic.
        Me.sprCode1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCode1_Sheet1.ColumnCount = 3
        Me.sprCode1_Sheet1.RowCount = 1
        Me.sprCode1_Sheet1.RowHeader.ColumnCount = 0
        Me.sprCode1_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprCode1_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode1_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode1_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode1_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode1_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprCode1_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprCode1_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode1_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode1_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode1_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode1_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode1_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode1_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprCode1_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprCode1_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode1_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprCode1_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "이름"
        Me.sprCode1_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "내용"
        Me.sprCode1_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode1_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode1_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode1_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode1_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprCode1_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprCode1_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode1_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode1_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        TextCellType11.WordWrap = True
        Me.sprCode1_Sheet1.Columns.Get(0).CellType = TextCellType11
        Me.sprCode1_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCode1_Sheet1.Columns.Get(0).Label = "코드"
        Me.sprCode1_Sheet1.Columns.Get(0).Locked = True
        Me.sprCode1_Sheet1.Columns.Get(0).Tag = "코드"
        Me.sprCode1_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprCode1_Sheet1.Columns.Get(0).Width = 50.0!
        TextCellType12.WordWrap = True
        Me.sprCode1_Sheet1.Columns.Get(1).CellType = TextCellType12
        Me.sprCode1_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCode1_Sheet1.Columns.Get(1).Label = "이름"
        Me.sprCode1_Sheet1.Columns.Get(1).Locked = True
        Me.sprCode1_Sheet1.Columns.Get(1).Tag = "이름"
        Me.sprCode1_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprCode1_Sheet1.Columns.Get(1).Width = 50.0!
        TextCellType13.WordWrap = True
        Me.sprCode1_Sheet1.Columns.Get(2).CellType = TextCellType13
        Me.sprCode1_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCode1_Sheet1.Columns.Get(2).Label = "내용"
        Me.sprCode1_Sheet1.Columns.Get(2).Locked = True
        Me.sprCode1_Sheet1.Columns.Get(2).Tag = "내용"
        Me.sprCode1_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode1_Sheet1.Columns.Get(2).Width = 222.0!
        Me.sprCode1_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode1_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode1_Sheet1.DefaultStyle.Locked = False
        Me.sprCode1_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprCode1_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode1_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode1_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode1_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprCode1_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprCode1_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode1_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode1_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode1_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode1_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode1_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprCode1_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprCode1_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode1_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode1_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprCode1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprCode1_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode1_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode1_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode1_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode1_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprCode1_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprCode1_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode1_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode1_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode1_Sheet1.Rows.Default.Height = 18.0!
        Me.sprCode1_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.sprCode1_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprCode1_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode1_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode1_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode1_Sheet1.SheetCornerStyle.Locked = False
        Me.sprCode1_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprCode1_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode1_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCode1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.Controls.Add(Me.Panel7)
        Me.Panel5.Controls.Add(Me.Panel8)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(351, 27)
        Me.Panel5.TabIndex = 20
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.txtSearch1)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(96, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(143, 27)
        Me.Panel6.TabIndex = 18
        '
        'txtSearch1
        '
        Me.txtSearch1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtSearch1.Border.Class = "TextBoxBorder"
        Me.txtSearch1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSearch1.Location = New System.Drawing.Point(2, 3)
        Me.txtSearch1.Name = "txtSearch1"
        Me.txtSearch1.PreventEnterBeep = True
        Me.txtSearch1.Size = New System.Drawing.Size(139, 21)
        Me.txtSearch1.TabIndex = 10
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.cmbSearch1)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(96, 27)
        Me.Panel7.TabIndex = 17
        '
        'cmbSearch1
        '
        Me.cmbSearch1.DisplayMember = "Text"
        Me.cmbSearch1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbSearch1.FormattingEnabled = True
        Me.cmbSearch1.ItemHeight = 15
        Me.cmbSearch1.Location = New System.Drawing.Point(3, 3)
        Me.cmbSearch1.Name = "cmbSearch1"
        Me.cmbSearch1.Size = New System.Drawing.Size(89, 21)
        Me.cmbSearch1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmbSearch1.TabIndex = 9
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.txtCode1)
        Me.Panel8.Controls.Add(Me.Label2)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel8.Location = New System.Drawing.Point(239, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(112, 27)
        Me.Panel8.TabIndex = 16
        '
        'txtCode1
        '
        '
        '
        '
        Me.txtCode1.Border.Class = "TextBoxBorder"
        Me.txtCode1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCode1.Location = New System.Drawing.Point(35, 3)
        Me.txtCode1.Name = "txtCode1"
        Me.txtCode1.PreventEnterBeep = True
        Me.txtCode1.Size = New System.Drawing.Size(74, 21)
        Me.txtCode1.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "코드"
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 101)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(351, 2)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'tv
        '
        Me.tv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tv.Dock = System.Windows.Forms.DockStyle.Top
        Me.tv.Location = New System.Drawing.Point(0, 0)
        Me.tv.Name = "tv"
        Me.tv.Size = New System.Drawing.Size(351, 101)
        Me.tv.TabIndex = 0
        '
        'ctms1
        '
        Me.ctms1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.간호기록전송})
        Me.ctms1.Name = "ctms1"
        Me.ctms1.Size = New System.Drawing.Size(151, 26)
        '
        '간호기록전송
        '
        Me.간호기록전송.Name = "간호기록전송"
        Me.간호기록전송.Size = New System.Drawing.Size(150, 22)
        Me.간호기록전송.Text = "간호기록 전송"
        '
        'ctmsCheck
        '
        Me.ctmsCheck.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.기본체크항목설정ToolStripMenuItem})
        Me.ctmsCheck.Name = "ctmsCheck"
        Me.ctmsCheck.Size = New System.Drawing.Size(179, 26)
        '
        '기본체크항목설정ToolStripMenuItem
        '
        Me.기본체크항목설정ToolStripMenuItem.Name = "기본체크항목설정ToolStripMenuItem"
        Me.기본체크항목설정ToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.기본체크항목설정ToolStripMenuItem.Text = "기본 체크항목 설정"
        '
        'pnlChkEntry
        '
        Me.pnlChkEntry.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlChkEntry.Controls.Add(Me.chk_NuresPro)
        Me.pnlChkEntry.Controls.Add(Me.chk_NuresAct)
        Me.pnlChkEntry.Location = New System.Drawing.Point(3, 1)
        Me.pnlChkEntry.Name = "pnlChkEntry"
        Me.pnlChkEntry.Size = New System.Drawing.Size(147, 24)
        Me.pnlChkEntry.TabIndex = 6
        '
        'frmNurseCode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(351, 949)
        Me.Controls.Add(Me.TreePanel)
        Me.Controls.Add(Me.TopPanel)
        Me.DoubleBuffered = True
        Me.Name = "frmNurseCode"
        Me.Text = "Form1"
        Me.TopPanel.ResumeLayout(False)
        CType(Me.sprCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCode_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCode_Sheet2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.pnlCode.ResumeLayout(False)
        Me.pnlCode.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        Me.StackPanel1.PerformLayout()
        Me.TreePanel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.sprCode1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCode1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.ctms1.ResumeLayout(False)
        Me.ctmsCheck.ResumeLayout(False)
        CType(Me.pnlChkEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlChkEntry.ResumeLayout(False)
        Me.pnlChkEntry.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TopPanel As Panel
    Friend WithEvents sprCode As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCode_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents txtSearch As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Panel3 As Panel
    Friend WithEvents cmbSearch As DevComponents.DotNetBar.Controls.ComboBoxEx
    Public WithEvents pnlCode As Panel
    Friend WithEvents txtCode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label1 As Label
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents chkNode As DevComponents.DotNetBar.Controls.CheckBoxX
    Public WithEvents chk_NuresAct As DevComponents.DotNetBar.Controls.CheckBoxX
    Public WithEvents chk_NuresPro As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents TreePanel As Panel
    Friend WithEvents tv As TreeView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents sprCode1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCode1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents txtSearch1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Panel7 As Panel
    Friend WithEvents cmbSearch1 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Public WithEvents Panel8 As Panel
    Friend WithEvents txtCode1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label2 As Label
    Friend WithEvents Splitter1 As Splitter
    Friend WithEvents ctms1 As ContextMenuStrip
    Friend WithEvents 간호기록전송 As ToolStripMenuItem
    Friend WithEvents ctmsCheck As ContextMenuStrip
    Friend WithEvents 기본체크항목설정ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents sprCode_Sheet2 As FarPoint.Win.Spread.SheetView
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Public WithEvents chkInNursing As DevComponents.DotNetBar.Controls.CheckBoxX
    Public WithEvents chkOutNursing As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents pnlChkEntry As DevExpress.XtraEditors.PanelControl
End Class
