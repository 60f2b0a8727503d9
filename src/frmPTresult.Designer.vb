<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPTresult
    Inherits System.Windows.Forms.UserControl

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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
        Dim FocusIndicatorRenderer1 As FarPoint.Win.Spread.FlatFocusIndicatorRenderer = New FarPoint.Win.Spread.FlatFocusIndicatorRenderer()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.sprPT = New FarPoint.Win.Spread.FpSpread()
        Me.sprPT_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprPT_Sheet2 = New FarPoint.Win.Spread.SheetView()
        CType(Me.sprPT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPT_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPT_Sheet2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sprPT
        '
        Me.sprPT.AccessibleDescription = "sprPT, Sheet1, Row 0, Column 0, "
        Me.sprPT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprPT.FocusRenderer = FocusIndicatorRenderer1
        Me.sprPT.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprPT.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprPT.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprPT.HorizontalScrollBar.TabIndex = 49
        Me.sprPT.Location = New System.Drawing.Point(0, 0)
        Me.sprPT.Name = "sprPT"
        Me.sprPT.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPT_Sheet1, Me.sprPT_Sheet2})
        Me.sprPT.Size = New System.Drawing.Size(929, 506)
        Me.sprPT.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprPT.TabIndex = 0
        Me.sprPT.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.sprPT.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprPT.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprPT.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        Me.sprPT.VerticalScrollBar.TabIndex = 50
        '
        'sprPT_Sheet1
        '
        Me.sprPT_Sheet1.Reset()
        Me.sprPT_Sheet1.SheetName = "Sheet1"
        Me.sprPT_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPT_Sheet1.ColumnCount = 5
        Me.sprPT_Sheet1.RowCount = 1
        Me.sprPT_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPT_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprPT_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprPT_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPT_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPT_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprPT_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprPT_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPT_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "작성일자"
        Me.sprPT_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "치료코드"
        Me.sprPT_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "치료명칭"
        Me.sprPT_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "치료내용"
        Me.sprPT_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "담당자"
        Me.sprPT_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPT_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprPT_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprPT_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPT_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprPT_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPT_Sheet1.Columns.Get(0).Label = "작성일자"
        Me.sprPT_Sheet1.Columns.Get(0).Locked = True
        Me.sprPT_Sheet1.Columns.Get(0).Tag = "작성일자"
        Me.sprPT_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprPT_Sheet1.Columns.Get(0).Width = 80.0!
        Me.sprPT_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprPT_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprPT_Sheet1.Columns.Get(1).Label = "치료코드"
        Me.sprPT_Sheet1.Columns.Get(1).Locked = True
        Me.sprPT_Sheet1.Columns.Get(1).Tag = "치료코드"
        Me.sprPT_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprPT_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.sprPT_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprPT_Sheet1.Columns.Get(2).Label = "치료명칭"
        Me.sprPT_Sheet1.Columns.Get(2).Locked = True
        Me.sprPT_Sheet1.Columns.Get(2).Tag = "치료명칭"
        Me.sprPT_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprPT_Sheet1.Columns.Get(2).Width = 140.0!
        TextCellType4.MaxLength = 9999999
        TextCellType4.Multiline = True
        TextCellType4.ReadOnly = True
        TextCellType4.WordWrap = True
        Me.sprPT_Sheet1.Columns.Get(3).CellType = TextCellType4
        Me.sprPT_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprPT_Sheet1.Columns.Get(3).Label = "치료내용"
        Me.sprPT_Sheet1.Columns.Get(3).Locked = False
        Me.sprPT_Sheet1.Columns.Get(3).Tag = "치료내용"
        Me.sprPT_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprPT_Sheet1.Columns.Get(3).Width = 345.0!
        Me.sprPT_Sheet1.Columns.Get(4).CellType = TextCellType5
        Me.sprPT_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprPT_Sheet1.Columns.Get(4).Label = "담당자"
        Me.sprPT_Sheet1.Columns.Get(4).Locked = True
        Me.sprPT_Sheet1.Columns.Get(4).Tag = "담당자"
        Me.sprPT_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprPT_Sheet1.Columns.Get(4).Width = 74.0!
        Me.sprPT_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPT_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprPT_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprPT_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPT_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPT_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprPT_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprPT_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPT_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprPT_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPT_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprPT_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprPT_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPT_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPT_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprPT_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprPT_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPT_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprPT_Sheet2
        '
        Me.sprPT_Sheet2.Reset()
        Me.sprPT_Sheet2.SheetName = "Sheet2"
        Me.sprPT_Sheet2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPT_Sheet2.ColumnCount = 2
        Me.sprPT_Sheet2.RowCount = 1
        Me.sprPT_Sheet2.ActiveColumnIndex = 1
        Me.sprPT_Sheet2.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPT_Sheet2.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprPT_Sheet2.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprPT_Sheet2.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPT_Sheet2.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPT_Sheet2.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprPT_Sheet2.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprPT_Sheet2.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPT_Sheet2.ColumnHeader.Cells.Get(0, 0).Value = "작성일자"
        Me.sprPT_Sheet2.ColumnHeader.Cells.Get(0, 1).Value = "경과기록"
        Me.sprPT_Sheet2.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPT_Sheet2.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprPT_Sheet2.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprPT_Sheet2.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPT_Sheet2.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPT_Sheet2.Columns.Get(0).Label = "작성일자"
        Me.sprPT_Sheet2.Columns.Get(0).Locked = True
        Me.sprPT_Sheet2.Columns.Get(0).Tag = "작성일자"
        Me.sprPT_Sheet2.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPT_Sheet2.Columns.Get(0).Width = 80.0!
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        Me.sprPT_Sheet2.Columns.Get(1).CellType = TextCellType6
        Me.sprPT_Sheet2.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprPT_Sheet2.Columns.Get(1).Label = "경과기록"
        Me.sprPT_Sheet2.Columns.Get(1).Locked = True
        Me.sprPT_Sheet2.Columns.Get(1).Tag = "경과기록"
        Me.sprPT_Sheet2.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPT_Sheet2.Columns.Get(1).Width = 489.0!
        Me.sprPT_Sheet2.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPT_Sheet2.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprPT_Sheet2.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprPT_Sheet2.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPT_Sheet2.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPT_Sheet2.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprPT_Sheet2.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprPT_Sheet2.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPT_Sheet2.RowHeader.Columns.Default.Resizable = False
        Me.sprPT_Sheet2.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPT_Sheet2.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprPT_Sheet2.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprPT_Sheet2.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPT_Sheet2.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprPT_Sheet2.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprPT_Sheet2.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprPT_Sheet2.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprPT_Sheet2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmPTresult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(929, 506)
        Me.Controls.Add(Me.sprPT)
        Me.Name = "frmPTresult"
        Me.Text = "Form1"
        CType(Me.sprPT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPT_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPT_Sheet2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sprPT As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprPT_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprPT_Sheet2 As FarPoint.Win.Spread.SheetView
End Class
