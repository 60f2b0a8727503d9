<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmTsProg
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
        Me.pnlMain = New DevExpress.XtraEditors.PanelControl()
        Me.sprTsProgressNote = New FarPoint.Win.Spread.FpSpread()
        Me.sprTsProgressNote_Sheet1 = New FarPoint.Win.Spread.SheetView()
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        CType(Me.sprTsProgressNote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTsProgressNote_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlMain.Controls.Add(Me.sprTsProgressNote)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(750, 360)
        Me.pnlMain.TabIndex = 2
        '
        'sprTsProgressNote
        '
        Me.sprTsProgressNote.AccessibleDescription = ""
        Me.sprTsProgressNote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprTsProgressNote.Font = New System.Drawing.Font("맑은 고딕", 10.0!)
        Me.sprTsProgressNote.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprTsProgressNote.Location = New System.Drawing.Point(0, 0)
        Me.sprTsProgressNote.Name = "sprTsProgressNote"
        Me.sprTsProgressNote.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTsProgressNote_Sheet1})
        Me.sprTsProgressNote.Size = New System.Drawing.Size(750, 360)
        Me.sprTsProgressNote.TabIndex = 0
        '
        'sprTsProgressNote_Sheet1
        '
        Me.sprTsProgressNote_Sheet1.Reset()
        Me.sprTsProgressNote_Sheet1.SheetName = "Sheet1"
        Me.sprTsProgressNote_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTsProgressNote_Sheet1.ColumnCount = 3
        Me.sprTsProgressNote_Sheet1.RowCount = 1
        Me.sprTsProgressNote_Sheet1.Cells.Get(0, 0).Border = Nothing
        Me.sprTsProgressNote_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("맑은 고딕", 10.0!)
        Me.sprTsProgressNote_Sheet1.Cells.Get(0, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprTsProgressNote_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTsProgressNote_Sheet1.Cells.Get(0, 0).Locked = False
        Me.sprTsProgressNote_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTsProgressNote_Sheet1.Cells.Get(0, 1).Border = Nothing
        Me.sprTsProgressNote_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("맑은 고딕", 10.0!)
        Me.sprTsProgressNote_Sheet1.Cells.Get(0, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprTsProgressNote_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprTsProgressNote_Sheet1.Cells.Get(0, 1).Locked = False
        Me.sprTsProgressNote_Sheet1.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTsProgressNote_Sheet1.Cells.Get(0, 2).Border = Nothing
        Me.sprTsProgressNote_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("맑은 고딕", 10.0!)
        Me.sprTsProgressNote_Sheet1.Cells.Get(0, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprTsProgressNote_Sheet1.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprTsProgressNote_Sheet1.Cells.Get(0, 2).Locked = False
        Me.sprTsProgressNote_Sheet1.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTsProgressNote_Sheet1.ColumnFooter.Columns.Default.Width = 72.0!
        Me.sprTsProgressNote_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTsProgressNote_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTsProgressNote_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprTsProgressNote_Sheet1.ColumnFooter.Rows.Get(0).Font = New System.Drawing.Font("맑은 고딕", 10.0!)
        Me.sprTsProgressNote_Sheet1.ColumnFooter.Rows.Get(0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprTsProgressNote_Sheet1.ColumnFooter.Rows.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprTsProgressNote_Sheet1.ColumnFooter.Rows.Get(0).Locked = False
        Me.sprTsProgressNote_Sheet1.ColumnFooter.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTsProgressNote_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTsProgressNote_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTsProgressNote_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Cells.Get(0, 0).Border = Nothing
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Cells.Get(0, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Cells.Get(0, 0).Locked = False
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "C"
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Cells.Get(0, 1).Border = Nothing
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Cells.Get(0, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Cells.Get(0, 1).Locked = False
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "작성일자"
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Cells.Get(0, 2).Border = Nothing
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Cells.Get(0, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Cells.Get(0, 2).Locked = False
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "작성자"
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTsProgressNote_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTsProgressNote_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTsProgressNote_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Rows.Get(0).Font = New System.Drawing.Font("맑은 고딕", 10.0!)
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Rows.Get(0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Rows.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Rows.Get(0).Locked = False
        Me.sprTsProgressNote_Sheet1.ColumnHeader.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTsProgressNote_Sheet1.Columns.Default.Width = 72.0!
        Me.sprTsProgressNote_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("맑은 고딕", 10.0!)
        Me.sprTsProgressNote_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprTsProgressNote_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTsProgressNote_Sheet1.Columns.Get(0).Label = "C"
        Me.sprTsProgressNote_Sheet1.Columns.Get(0).Locked = False
        Me.sprTsProgressNote_Sheet1.Columns.Get(0).Tag = "C"
        Me.sprTsProgressNote_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTsProgressNote_Sheet1.Columns.Get(0).Width = 23.0!
        Me.sprTsProgressNote_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("맑은 고딕", 10.0!)
        Me.sprTsProgressNote_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprTsProgressNote_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprTsProgressNote_Sheet1.Columns.Get(1).Label = "작성일자"
        Me.sprTsProgressNote_Sheet1.Columns.Get(1).Locked = False
        Me.sprTsProgressNote_Sheet1.Columns.Get(1).Tag = "작성일자"
        Me.sprTsProgressNote_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTsProgressNote_Sheet1.Columns.Get(1).Width = 157.0!
        Me.sprTsProgressNote_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("맑은 고딕", 10.0!)
        Me.sprTsProgressNote_Sheet1.Columns.Get(2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprTsProgressNote_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprTsProgressNote_Sheet1.Columns.Get(2).Label = "작성자"
        Me.sprTsProgressNote_Sheet1.Columns.Get(2).Locked = False
        Me.sprTsProgressNote_Sheet1.Columns.Get(2).Tag = "작성자"
        Me.sprTsProgressNote_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTsProgressNote_Sheet1.Columns.Get(2).Width = 401.0!
        Me.sprTsProgressNote_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTsProgressNote_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTsProgressNote_Sheet1.DefaultStyle.Locked = False
        Me.sprTsProgressNote_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTsProgressNote_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTsProgressNote_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprTsProgressNote_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTsProgressNote_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTsProgressNote_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprTsProgressNote_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprTsProgressNote_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTsProgressNote_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTsProgressNote_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprTsProgressNote_Sheet1.Rows.Default.Height = 25.0!
        Me.sprTsProgressNote_Sheet1.Rows.Get(0).Font = New System.Drawing.Font("맑은 고딕", 10.0!)
        Me.sprTsProgressNote_Sheet1.Rows.Get(0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprTsProgressNote_Sheet1.Rows.Get(0).Height = 18.0!
        Me.sprTsProgressNote_Sheet1.Rows.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprTsProgressNote_Sheet1.Rows.Get(0).Locked = False
        Me.sprTsProgressNote_Sheet1.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        Me.sprTsProgressNote_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprTsProgressNote_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprTsProgressNote_Sheet1.SheetCornerStyle.Locked = False
        Me.sprTsProgressNote_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTsProgressNote_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmTsProg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "frmTsProg"
        Me.Size = New System.Drawing.Size(750, 360)
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        CType(Me.sprTsProgressNote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTsProgressNote_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlMain As DevExpress.XtraEditors.PanelControl
    Friend WithEvents sprTsProgressNote As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTsProgressNote_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
