<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJyUpdateChk
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJyUpdateChk))
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnExit = New DevExpress.XtraEditors.SimpleButton()
        Me.btnContinue = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.sprJYchgList = New FarPoint.Win.Spread.FpSpread()
        Me.sprJYchgList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.sprJYchgList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprJYchgList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.btnExit)
        Me.PanelControl1.Controls.Add(Me.btnContinue)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1084, 65)
        Me.PanelControl1.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.Location = New System.Drawing.Point(16, 27)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(341, 12)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "※ 이미 수정된 처방이 있습니다. 계속 진행하시겠습니까?"
        '
        'btnExit
        '
        Me.btnExit.ImageOptions.Image = CType(resources.GetObject("btnExit.ImageOptions.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(968, 15)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 37)
        Me.btnExit.TabIndex = 1
        Me.btnExit.Text = "진행중단"
        '
        'btnContinue
        '
        Me.btnContinue.ImageOptions.Image = CType(resources.GetObject("btnContinue.ImageOptions.Image"), System.Drawing.Image)
        Me.btnContinue.Location = New System.Drawing.Point(869, 15)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(93, 37)
        Me.btnContinue.TabIndex = 0
        Me.btnContinue.Text = "계속진행"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.sprJYchgList)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(0, 65)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(1084, 385)
        Me.PanelControl2.TabIndex = 2
        '
        'sprJYchgList
        '
        Me.sprJYchgList.AccessibleDescription = ""
        Me.sprJYchgList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprJYchgList.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprJYchgList.Location = New System.Drawing.Point(0, 0)
        Me.sprJYchgList.Name = "sprJYchgList"
        Me.sprJYchgList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprJYchgList_Sheet1})
        Me.sprJYchgList.Size = New System.Drawing.Size(1084, 385)
        Me.sprJYchgList.TabIndex = 0
        '
        'sprJYchgList_Sheet1
        '
        Me.sprJYchgList_Sheet1.Reset()
        Me.sprJYchgList_Sheet1.SheetName = "Sheet1"
        Me.sprJYchgList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprJYchgList_Sheet1.ColumnCount = 17
        Me.sprJYchgList_Sheet1.RowCount = 0
        Me.sprJYchgList_Sheet1.ActiveColumnIndex = -1
        Me.sprJYchgList_Sheet1.ActiveRowIndex = -1
        Me.sprJYchgList_Sheet1.ColumnFooter.Columns.Default.Width = 72!
        Me.sprJYchgList_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprJYchgList_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprJYchgList_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprJYchgList_Sheet1.ColumnFooter.Rows.Get(0).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.ColumnFooter.Rows.Get(0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.ColumnFooter.Rows.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJYchgList_Sheet1.ColumnFooter.Rows.Get(0).Locked = False
        Me.sprJYchgList_Sheet1.ColumnFooter.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprJYchgList_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprJYchgList_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 0).Border = Nothing
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 0).Locked = False
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 1).Border = Nothing
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 1).Locked = False
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "명칭"
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 2).Border = Nothing
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 2).Locked = False
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "G"
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 3).Border = Nothing
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 3).Locked = False
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "예"
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 4).Border = Nothing
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 4).Locked = False
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "일투"
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 5).Border = Nothing
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 5).Locked = False
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "D"
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 6).Border = Nothing
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 6).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 6).Locked = False
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "총투"
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 7).Border = Nothing
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 7).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 7).Locked = False
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "용법"
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 8).Border = Nothing
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 8).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 8).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 8).Locked = False
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "위탁기관종류"
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 9).Border = Nothing
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 9).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 9).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 9).Locked = False
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "위탁기관코드"
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 10).Border = Nothing
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 10).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 10).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 10).Locked = False
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "위탁기관기호"
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 11).Border = Nothing
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 11).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 11).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 11).Locked = False
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "야"
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 12).Border = Nothing
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 12).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 12).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 12).Locked = False
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "공"
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 13).Border = Nothing
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 13).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 13).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 13).Locked = False
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "응"
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 14).Border = Nothing
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 14).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 14).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 14).Locked = False
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "검"
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 15).Border = Nothing
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 15).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 15).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 15).Locked = False
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "가루X"
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 16).Border = Nothing
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 16).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 16).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 16).Locked = False
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "따로포장"
        Me.sprJYchgList_Sheet1.ColumnHeader.Cells.Get(0, 16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprJYchgList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprJYchgList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprJYchgList_Sheet1.ColumnHeader.Rows.Get(0).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.ColumnHeader.Rows.Get(0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.ColumnHeader.Rows.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprJYchgList_Sheet1.ColumnHeader.Rows.Get(0).Locked = False
        Me.sprJYchgList_Sheet1.ColumnHeader.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Default.Width = 72!
        Me.sprJYchgList_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprJYchgList_Sheet1.Columns.Get(0).Label = "코드"
        Me.sprJYchgList_Sheet1.Columns.Get(0).Locked = False
        Me.sprJYchgList_Sheet1.Columns.Get(0).Tag = "코드"
        Me.sprJYchgList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(0).Width = 86.0!
        Me.sprJYchgList_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprJYchgList_Sheet1.Columns.Get(1).Label = "명칭"
        Me.sprJYchgList_Sheet1.Columns.Get(1).Locked = False
        Me.sprJYchgList_Sheet1.Columns.Get(1).Tag = "명칭"
        Me.sprJYchgList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(1).Width = 223.0!
        Me.sprJYchgList_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.Columns.Get(2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(2).Label = "G"
        Me.sprJYchgList_Sheet1.Columns.Get(2).Locked = False
        Me.sprJYchgList_Sheet1.Columns.Get(2).Tag = "G"
        Me.sprJYchgList_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(2).Width = 24.0!
        Me.sprJYchgList_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.Columns.Get(3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(3).Label = "예"
        Me.sprJYchgList_Sheet1.Columns.Get(3).Locked = False
        Me.sprJYchgList_Sheet1.Columns.Get(3).Tag = "예"
        Me.sprJYchgList_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(3).Width = 24.0!
        Me.sprJYchgList_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.Columns.Get(4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprJYchgList_Sheet1.Columns.Get(4).Label = "일투"
        Me.sprJYchgList_Sheet1.Columns.Get(4).Locked = False
        Me.sprJYchgList_Sheet1.Columns.Get(4).Tag = "일투"
        Me.sprJYchgList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.Columns.Get(5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprJYchgList_Sheet1.Columns.Get(5).Label = "D"
        Me.sprJYchgList_Sheet1.Columns.Get(5).Locked = False
        Me.sprJYchgList_Sheet1.Columns.Get(5).Tag = "D"
        Me.sprJYchgList_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(5).Width = 25.0!
        Me.sprJYchgList_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.Columns.Get(6).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprJYchgList_Sheet1.Columns.Get(6).Label = "총투"
        Me.sprJYchgList_Sheet1.Columns.Get(6).Locked = False
        Me.sprJYchgList_Sheet1.Columns.Get(6).Tag = "총투"
        Me.sprJYchgList_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(6).Width = 35.0!
        Me.sprJYchgList_Sheet1.Columns.Get(7).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.Columns.Get(7).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprJYchgList_Sheet1.Columns.Get(7).Label = "용법"
        Me.sprJYchgList_Sheet1.Columns.Get(7).Locked = False
        Me.sprJYchgList_Sheet1.Columns.Get(7).Tag = "용법"
        Me.sprJYchgList_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(8).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.Columns.Get(8).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(8).Label = "위탁기관종류"
        Me.sprJYchgList_Sheet1.Columns.Get(8).Locked = False
        Me.sprJYchgList_Sheet1.Columns.Get(8).Tag = "위탁기관종류"
        Me.sprJYchgList_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(8).Width = 84.0!
        Me.sprJYchgList_Sheet1.Columns.Get(9).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.Columns.Get(9).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(9).Label = "위탁기관코드"
        Me.sprJYchgList_Sheet1.Columns.Get(9).Locked = False
        Me.sprJYchgList_Sheet1.Columns.Get(9).Tag = "위탁기관코드"
        Me.sprJYchgList_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(9).Width = 84.0!
        Me.sprJYchgList_Sheet1.Columns.Get(10).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.Columns.Get(10).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(10).Label = "위탁기관기호"
        Me.sprJYchgList_Sheet1.Columns.Get(10).Locked = False
        Me.sprJYchgList_Sheet1.Columns.Get(10).Tag = "위탁기관기호"
        Me.sprJYchgList_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(10).Width = 84.0!
        Me.sprJYchgList_Sheet1.Columns.Get(11).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.Columns.Get(11).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(11).Label = "야"
        Me.sprJYchgList_Sheet1.Columns.Get(11).Locked = False
        Me.sprJYchgList_Sheet1.Columns.Get(11).Tag = "야"
        Me.sprJYchgList_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(11).Width = 27.0!
        Me.sprJYchgList_Sheet1.Columns.Get(12).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.Columns.Get(12).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(12).Label = "공"
        Me.sprJYchgList_Sheet1.Columns.Get(12).Locked = False
        Me.sprJYchgList_Sheet1.Columns.Get(12).Tag = "공"
        Me.sprJYchgList_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(12).Width = 27.0!
        Me.sprJYchgList_Sheet1.Columns.Get(13).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.Columns.Get(13).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(13).Label = "응"
        Me.sprJYchgList_Sheet1.Columns.Get(13).Locked = False
        Me.sprJYchgList_Sheet1.Columns.Get(13).Tag = "응"
        Me.sprJYchgList_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(13).Width = 27.0!
        Me.sprJYchgList_Sheet1.Columns.Get(14).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.Columns.Get(14).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(14).Label = "검"
        Me.sprJYchgList_Sheet1.Columns.Get(14).Locked = False
        Me.sprJYchgList_Sheet1.Columns.Get(14).Tag = "검"
        Me.sprJYchgList_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(14).Width = 27.0!
        Me.sprJYchgList_Sheet1.Columns.Get(15).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.Columns.Get(15).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(15).Label = "가루X"
        Me.sprJYchgList_Sheet1.Columns.Get(15).Locked = False
        Me.sprJYchgList_Sheet1.Columns.Get(15).Tag = "가루X"
        Me.sprJYchgList_Sheet1.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(15).Width = 45.0!
        Me.sprJYchgList_Sheet1.Columns.Get(16).Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.sprJYchgList_Sheet1.Columns.Get(16).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprJYchgList_Sheet1.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(16).Label = "따로포장"
        Me.sprJYchgList_Sheet1.Columns.Get(16).Locked = False
        Me.sprJYchgList_Sheet1.Columns.Get(16).Tag = "따로포장"
        Me.sprJYchgList_Sheet1.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.Columns.Get(16).Width = 62.0!
        Me.sprJYchgList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprJYchgList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprJYchgList_Sheet1.DefaultStyle.Locked = False
        Me.sprJYchgList_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprJYchgList_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprJYchgList_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprJYchgList_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprJYchgList_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprJYchgList_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprJYchgList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprJYchgList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprJYchgList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprJYchgList_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprJYchgList_Sheet1.Rows.Default.Height = 26.0!
        Me.sprJYchgList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprJYchgList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprJYchgList_Sheet1.SheetCornerStyle.Locked = False
        Me.sprJYchgList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprJYchgList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(363, 27)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(297, 12)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "(붉은색으로 표시된 부분이 변경하려는 값입니다.)"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(666, 28)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(188, 12)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "※ 리스트는 기존 저장된 값입니다."
        '
        'frmJyUpdateChk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1084, 450)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.PanelControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmJyUpdateChk"
        Me.Text = "진료처방내역 수정확인"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.sprJYchgList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprJYchgList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnContinue As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents sprJYchgList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprJYchgList_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
End Class
