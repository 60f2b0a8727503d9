Partial Class frmCheopData
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCheopData))
        Dim EnhancedScrollBarRenderer5 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        CType(Me.sprYakjae.HorizontalScrollBar, FarPoint.Win.Spread.FpScrollBar).Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        CType(Me.sprYakjae.HorizontalScrollBar, FarPoint.Win.Spread.FpScrollBar).Name = ""
        CType(Me.sprYakjae.HorizontalScrollBar, FarPoint.Win.Spread.FpScrollBar).Renderer = EnhancedScrollBarRenderer5
        Me.sprYakjae.Location = New System.Drawing.Point(0, 0)
        Me.sprYakjae.Name = "sprYakjae"
        Me.sprYakjae.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprYakjae_Sheet1})
        Me.sprYakjae.Size = New System.Drawing.Size(329, 511)
        Me.sprYakjae.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.sprYakjae.TabIndex = 45
        Me.sprYakjae_Sheet1.Reset()
        Me.sprYakjae_Sheet1.SheetName = "Sheet1"
        Me.sprYakjae_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprYakjae_Sheet1.ColumnCount = 3
        Me.sprYakjae_Sheet1.RowCount = 1
        Me.sprYakjae_Sheet1.RowHeader.ColumnCount = 0
        Me.sprYakjae_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprYakjae_Sheet1.Cells.Get(0, 1).Value = ""
        Me.sprYakjae_Sheet1.Cells.Get(0, 2).Value = ""
        Me.sprYakjae_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakjae_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprYakjae_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprYakjae_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYakjae_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprYakjae_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprYakjae_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYakjae_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakjae_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakjae_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprYakjae_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprYakjae_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYakjae_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprYakjae_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprYakjae_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYakjae_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakjae_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "약제"
        Me.sprYakjae_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "코드"
        Me.sprYakjae_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "성분코드"
        Me.sprYakjae_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakjae_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprYakjae_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprYakjae_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYakjae_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprYakjae_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprYakjae_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYakjae_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakjae_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakjae_Sheet1.Columns.Get(0).CellType = TextCellType9
        Me.sprYakjae_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprYakjae_Sheet1.Columns.Get(0).Label = "약제"
        Me.sprYakjae_Sheet1.Columns.Get(0).Locked = True
        Me.sprYakjae_Sheet1.Columns.Get(0).Tag = "약제"
        Me.sprYakjae_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakjae_Sheet1.Columns.Get(0).Width = 211.0!
        Me.sprYakjae_Sheet1.Columns.Get(1).CellType = TextCellType10
        Me.sprYakjae_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprYakjae_Sheet1.Columns.Get(1).Label = "코드"
        Me.sprYakjae_Sheet1.Columns.Get(1).Locked = True
        Me.sprYakjae_Sheet1.Columns.Get(1).Tag = "코드"
        Me.sprYakjae_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakjae_Sheet1.Columns.Get(2).CellType = TextCellType11
        Me.sprYakjae_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprYakjae_Sheet1.Columns.Get(2).Label = "성분코드"
        Me.sprYakjae_Sheet1.Columns.Get(2).Locked = True
        Me.sprYakjae_Sheet1.Columns.Get(2).Tag = "성분코드"
        Me.sprYakjae_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakjae_Sheet1.Columns.Get(2).Width = 88.0!
        Me.sprYakjae_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprYakjae_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprYakjae_Sheet1.DefaultStyle.Locked = False
        Me.sprYakjae_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprYakjae_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprYakjae_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprYakjae_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYakjae_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprYakjae_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprYakjae_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYakjae_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakjae_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprYakjae_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprYakjae_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYakjae_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprYakjae_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprYakjae_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYakjae_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakjae_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprYakjae_Sheet1.Protect = True
        Me.sprYakjae_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprYakjae_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakjae_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprYakjae_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprYakjae_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYakjae_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprYakjae_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprYakjae_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYakjae_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakjae_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakjae_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprYakjae_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprYakjae_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYakjae_Sheet1.SheetCornerStyle.Locked = False
        Me.sprYakjae_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprYakjae_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYakjae_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakjae_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.SuperTabItem3.AttachedControl = Me.SuperTabControlPanel3
        Me.SuperTabItem3.GlobalItem = False
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "약제"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(831, 755)
        Me.Controls.Add(Me.tabList)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.sprOrder)
        Me.Controls.Add(Me.PanelEx2)
        Me.Controls.Add(Me.PanelEx4)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCheopData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "첩약처방"
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx4.ResumeLayout(False)
        Me.PanelEx4.PerformLayout()
        CType(Me.iiCheop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.iiPack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.iiCC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.iiChongto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.iiHaesu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx2.ResumeLayout(False)
        Me.pnlRightBottom.ResumeLayout(False)
        CType(Me.spr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCar.ResumeLayout(False)
        Me.pnlCar.PerformLayout()
        CType(Me.chkNotSubmit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk환자동의여부.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRightTop.ResumeLayout(False)
        Me.pnlRightTop.PerformLayout()
        CType(Me.popUserCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprOrder_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabList.ResumeLayout(False)
        Me.spnlHistory.ResumeLayout(False)
        Me.pnlUser.ResumeLayout(False)
        CType(Me.sprListUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprListUser_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.sprSymptom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSymptom_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.SuperTabControlPanel3.ResumeLayout(False)
        CType(Me.sprYakjae, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprYakjae_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
