<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmYongbupChamgo
    Inherits DevComponents.DotNetBar.OfficeForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmYongbupChamgo))
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.txtYsCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtMCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtBrGubun = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtMyung = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmbYongbup = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txtGtt = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtChamgo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnOK = New DevComponents.DotNetBar.ButtonX()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.pnlActing = New System.Windows.Forms.GroupBox()
        Me.dtiT6 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.chkT1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dtiT5 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.chkT6 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dtiT4 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.chkT5 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dtiT3 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.chkT2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dtiT2 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.chkT3 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dtiT1 = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.chkT4 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtCc = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.chkAll = New DevExpress.XtraEditors.CheckEdit()
        Me.pnlActing.SuspendLayout()
        CType(Me.dtiT6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtiT5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtiT4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtiT3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtiT2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtiT1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAll.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.Green
        Me.LabelX1.Location = New System.Drawing.Point(12, 7)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(67, 21)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "코드"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX2
        '
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.Green
        Me.LabelX2.Location = New System.Drawing.Point(12, 34)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(67, 21)
        Me.LabelX2.TabIndex = 1
        Me.LabelX2.Text = "명칭"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX3
        '
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX3.ForeColor = System.Drawing.Color.Green
        Me.LabelX3.Location = New System.Drawing.Point(12, 61)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(67, 21)
        Me.LabelX3.TabIndex = 2
        Me.LabelX3.Text = "용법"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX4
        '
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX4.ForeColor = System.Drawing.Color.Green
        Me.LabelX4.Location = New System.Drawing.Point(12, 115)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(67, 21)
        Me.LabelX4.TabIndex = 3
        Me.LabelX4.Text = "Gtt"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX5
        '
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX5.ForeColor = System.Drawing.Color.Green
        Me.LabelX5.Location = New System.Drawing.Point(12, 142)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(67, 21)
        Me.LabelX5.TabIndex = 4
        Me.LabelX5.Text = "참고사항"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtYsCode
        '
        '
        '
        '
        Me.txtYsCode.Border.Class = "TextBoxBorder"
        Me.txtYsCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtYsCode.Location = New System.Drawing.Point(85, 7)
        Me.txtYsCode.Name = "txtYsCode"
        Me.txtYsCode.PreventEnterBeep = True
        Me.txtYsCode.ReadOnly = True
        Me.txtYsCode.Size = New System.Drawing.Size(92, 21)
        Me.txtYsCode.TabIndex = 5
        '
        'txtMCode
        '
        '
        '
        '
        Me.txtMCode.Border.Class = "TextBoxBorder"
        Me.txtMCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMCode.Location = New System.Drawing.Point(180, 7)
        Me.txtMCode.Name = "txtMCode"
        Me.txtMCode.PreventEnterBeep = True
        Me.txtMCode.ReadOnly = True
        Me.txtMCode.Size = New System.Drawing.Size(29, 21)
        Me.txtMCode.TabIndex = 6
        '
        'txtBrGubun
        '
        '
        '
        '
        Me.txtBrGubun.Border.Class = "TextBoxBorder"
        Me.txtBrGubun.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBrGubun.Location = New System.Drawing.Point(212, 7)
        Me.txtBrGubun.Name = "txtBrGubun"
        Me.txtBrGubun.PreventEnterBeep = True
        Me.txtBrGubun.ReadOnly = True
        Me.txtBrGubun.Size = New System.Drawing.Size(29, 21)
        Me.txtBrGubun.TabIndex = 7
        '
        'txtMyung
        '
        '
        '
        '
        Me.txtMyung.Border.Class = "TextBoxBorder"
        Me.txtMyung.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMyung.Location = New System.Drawing.Point(85, 34)
        Me.txtMyung.Name = "txtMyung"
        Me.txtMyung.PreventEnterBeep = True
        Me.txtMyung.ReadOnly = True
        Me.txtMyung.Size = New System.Drawing.Size(303, 21)
        Me.txtMyung.TabIndex = 8
        '
        'cmbYongbup
        '
        Me.cmbYongbup.DisplayMember = "Text"
        Me.cmbYongbup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbYongbup.FormattingEnabled = True
        Me.cmbYongbup.ItemHeight = 15
        Me.cmbYongbup.Location = New System.Drawing.Point(85, 61)
        Me.cmbYongbup.Name = "cmbYongbup"
        Me.cmbYongbup.Size = New System.Drawing.Size(236, 21)
        Me.cmbYongbup.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbYongbup.TabIndex = 9
        '
        'txtGtt
        '
        '
        '
        '
        Me.txtGtt.Border.Class = "TextBoxBorder"
        Me.txtGtt.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtGtt.Location = New System.Drawing.Point(85, 115)
        Me.txtGtt.Name = "txtGtt"
        Me.txtGtt.PreventEnterBeep = True
        Me.txtGtt.Size = New System.Drawing.Size(29, 21)
        Me.txtGtt.TabIndex = 11
        '
        'txtChamgo
        '
        '
        '
        '
        Me.txtChamgo.Border.Class = "TextBoxBorder"
        Me.txtChamgo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtChamgo.Location = New System.Drawing.Point(85, 142)
        Me.txtChamgo.Name = "txtChamgo"
        Me.txtChamgo.PreventEnterBeep = True
        Me.txtChamgo.Size = New System.Drawing.Size(303, 21)
        Me.txtChamgo.TabIndex = 12
        '
        'btnOK
        '
        Me.btnOK.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnOK.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnOK.Location = New System.Drawing.Point(297, 7)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(44, 21)
        Me.btnOK.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnOK.TabIndex = 13
        Me.btnOK.Text = "확인"
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnExit.Location = New System.Drawing.Point(344, 7)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(44, 21)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnExit.TabIndex = 14
        Me.btnExit.Text = "취소"
        Me.btnExit.TextColor = System.Drawing.Color.Red
        '
        'pnlActing
        '
        Me.pnlActing.Controls.Add(Me.dtiT6)
        Me.pnlActing.Controls.Add(Me.chkT1)
        Me.pnlActing.Controls.Add(Me.dtiT5)
        Me.pnlActing.Controls.Add(Me.chkT6)
        Me.pnlActing.Controls.Add(Me.dtiT4)
        Me.pnlActing.Controls.Add(Me.chkT5)
        Me.pnlActing.Controls.Add(Me.dtiT3)
        Me.pnlActing.Controls.Add(Me.chkT2)
        Me.pnlActing.Controls.Add(Me.dtiT2)
        Me.pnlActing.Controls.Add(Me.chkT3)
        Me.pnlActing.Controls.Add(Me.dtiT1)
        Me.pnlActing.Controls.Add(Me.chkT4)
        Me.pnlActing.Location = New System.Drawing.Point(1, 169)
        Me.pnlActing.Name = "pnlActing"
        Me.pnlActing.Size = New System.Drawing.Size(387, 73)
        Me.pnlActing.TabIndex = 295
        Me.pnlActing.TabStop = False
        Me.pnlActing.Text = "주사 액팅시간 설정"
        '
        'dtiT6
        '
        '
        '
        '
        Me.dtiT6.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.dtiT6.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.dtiT6.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiT6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dtiT6.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiT6.CustomFormat = "HH:mm"
        Me.dtiT6.Enabled = False
        Me.dtiT6.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.dtiT6.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtiT6.IsPopupCalendarOpen = False
        Me.dtiT6.Location = New System.Drawing.Point(317, 44)
        '
        '
        '
        Me.dtiT6.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiT6.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiT6.MonthCalendar.ClearButtonVisible = True
        Me.dtiT6.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiT6.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiT6.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiT6.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiT6.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiT6.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiT6.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiT6.MonthCalendar.DisplayMonth = New Date(2020, 4, 1, 0, 0, 0, 0)
        Me.dtiT6.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiT6.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiT6.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiT6.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiT6.MonthCalendar.TodayButtonVisible = True
        Me.dtiT6.Name = "dtiT6"
        Me.dtiT6.Size = New System.Drawing.Size(64, 21)
        Me.dtiT6.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtiT6.TabIndex = 11
        '
        'chkT1
        '
        Me.chkT1.AutoSize = True
        Me.chkT1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkT1.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.chkT1.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.chkT1.BackgroundStyle.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarCaptionText
        Me.chkT1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkT1.CheckBoxPosition = DevComponents.DotNetBar.eCheckBoxPosition.Right
        Me.chkT1.Location = New System.Drawing.Point(36, 20)
        Me.chkT1.Name = "chkT1"
        Me.chkT1.Size = New System.Drawing.Size(41, 16)
        Me.chkT1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkT1.TabIndex = 0
        Me.chkT1.Text = "T1"
        '
        'dtiT5
        '
        '
        '
        '
        Me.dtiT5.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.dtiT5.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.dtiT5.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiT5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dtiT5.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiT5.CustomFormat = "HH:mm"
        Me.dtiT5.Enabled = False
        Me.dtiT5.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.dtiT5.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtiT5.IsPopupCalendarOpen = False
        Me.dtiT5.Location = New System.Drawing.Point(200, 44)
        '
        '
        '
        Me.dtiT5.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiT5.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiT5.MonthCalendar.ClearButtonVisible = True
        Me.dtiT5.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiT5.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiT5.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiT5.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiT5.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiT5.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiT5.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiT5.MonthCalendar.DisplayMonth = New Date(2020, 4, 1, 0, 0, 0, 0)
        Me.dtiT5.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiT5.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiT5.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiT5.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiT5.MonthCalendar.TodayButtonVisible = True
        Me.dtiT5.Name = "dtiT5"
        Me.dtiT5.Size = New System.Drawing.Size(64, 21)
        Me.dtiT5.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtiT5.TabIndex = 10
        '
        'chkT6
        '
        Me.chkT6.AutoSize = True
        Me.chkT6.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkT6.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.chkT6.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.chkT6.BackgroundStyle.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarCaptionText
        Me.chkT6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkT6.CheckBoxPosition = DevComponents.DotNetBar.eCheckBoxPosition.Right
        Me.chkT6.Location = New System.Drawing.Point(270, 47)
        Me.chkT6.Name = "chkT6"
        Me.chkT6.Size = New System.Drawing.Size(41, 16)
        Me.chkT6.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkT6.TabIndex = 5
        Me.chkT6.Text = "T6"
        '
        'dtiT4
        '
        '
        '
        '
        Me.dtiT4.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.dtiT4.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.dtiT4.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiT4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dtiT4.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiT4.CustomFormat = "HH:mm"
        Me.dtiT4.Enabled = False
        Me.dtiT4.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.dtiT4.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtiT4.IsPopupCalendarOpen = False
        Me.dtiT4.Location = New System.Drawing.Point(83, 44)
        '
        '
        '
        Me.dtiT4.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiT4.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiT4.MonthCalendar.ClearButtonVisible = True
        Me.dtiT4.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiT4.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiT4.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiT4.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiT4.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiT4.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiT4.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiT4.MonthCalendar.DisplayMonth = New Date(2020, 4, 1, 0, 0, 0, 0)
        Me.dtiT4.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiT4.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiT4.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiT4.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiT4.MonthCalendar.TodayButtonVisible = True
        Me.dtiT4.Name = "dtiT4"
        Me.dtiT4.Size = New System.Drawing.Size(64, 21)
        Me.dtiT4.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtiT4.TabIndex = 9
        '
        'chkT5
        '
        Me.chkT5.AutoSize = True
        Me.chkT5.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkT5.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.chkT5.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.chkT5.BackgroundStyle.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarCaptionText
        Me.chkT5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkT5.CheckBoxPosition = DevComponents.DotNetBar.eCheckBoxPosition.Right
        Me.chkT5.Location = New System.Drawing.Point(153, 47)
        Me.chkT5.Name = "chkT5"
        Me.chkT5.Size = New System.Drawing.Size(41, 16)
        Me.chkT5.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkT5.TabIndex = 4
        Me.chkT5.Text = "T5"
        '
        'dtiT3
        '
        '
        '
        '
        Me.dtiT3.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.dtiT3.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.dtiT3.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiT3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dtiT3.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiT3.CustomFormat = "HH:mm"
        Me.dtiT3.Enabled = False
        Me.dtiT3.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.dtiT3.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtiT3.IsPopupCalendarOpen = False
        Me.dtiT3.Location = New System.Drawing.Point(317, 17)
        '
        '
        '
        Me.dtiT3.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiT3.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiT3.MonthCalendar.ClearButtonVisible = True
        Me.dtiT3.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiT3.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiT3.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiT3.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiT3.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiT3.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiT3.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiT3.MonthCalendar.DisplayMonth = New Date(2020, 4, 1, 0, 0, 0, 0)
        Me.dtiT3.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiT3.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiT3.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiT3.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiT3.MonthCalendar.TodayButtonVisible = True
        Me.dtiT3.Name = "dtiT3"
        Me.dtiT3.Size = New System.Drawing.Size(64, 21)
        Me.dtiT3.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtiT3.TabIndex = 8
        '
        'chkT2
        '
        Me.chkT2.AutoSize = True
        Me.chkT2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkT2.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.chkT2.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.chkT2.BackgroundStyle.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarCaptionText
        Me.chkT2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkT2.CheckBoxPosition = DevComponents.DotNetBar.eCheckBoxPosition.Right
        Me.chkT2.Location = New System.Drawing.Point(153, 20)
        Me.chkT2.Name = "chkT2"
        Me.chkT2.Size = New System.Drawing.Size(41, 16)
        Me.chkT2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkT2.TabIndex = 1
        Me.chkT2.Text = "T2"
        '
        'dtiT2
        '
        '
        '
        '
        Me.dtiT2.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.dtiT2.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.dtiT2.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiT2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dtiT2.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiT2.CustomFormat = "HH:mm"
        Me.dtiT2.Enabled = False
        Me.dtiT2.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.dtiT2.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtiT2.IsPopupCalendarOpen = False
        Me.dtiT2.Location = New System.Drawing.Point(200, 17)
        '
        '
        '
        Me.dtiT2.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiT2.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiT2.MonthCalendar.ClearButtonVisible = True
        Me.dtiT2.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiT2.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiT2.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiT2.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiT2.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiT2.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiT2.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiT2.MonthCalendar.DisplayMonth = New Date(2020, 4, 1, 0, 0, 0, 0)
        Me.dtiT2.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiT2.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiT2.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiT2.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiT2.MonthCalendar.TodayButtonVisible = True
        Me.dtiT2.Name = "dtiT2"
        Me.dtiT2.Size = New System.Drawing.Size(64, 21)
        Me.dtiT2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtiT2.TabIndex = 7
        '
        'chkT3
        '
        Me.chkT3.AutoSize = True
        Me.chkT3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkT3.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.chkT3.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.chkT3.BackgroundStyle.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarCaptionText
        Me.chkT3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkT3.CheckBoxPosition = DevComponents.DotNetBar.eCheckBoxPosition.Right
        Me.chkT3.Location = New System.Drawing.Point(270, 20)
        Me.chkT3.Name = "chkT3"
        Me.chkT3.Size = New System.Drawing.Size(41, 16)
        Me.chkT3.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkT3.TabIndex = 2
        Me.chkT3.Text = "T3"
        '
        'dtiT1
        '
        '
        '
        '
        Me.dtiT1.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.dtiT1.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.dtiT1.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiT1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dtiT1.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiT1.CustomFormat = "HH:mm"
        Me.dtiT1.Enabled = False
        Me.dtiT1.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.dtiT1.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtiT1.IsPopupCalendarOpen = False
        Me.dtiT1.Location = New System.Drawing.Point(83, 17)
        '
        '
        '
        Me.dtiT1.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiT1.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiT1.MonthCalendar.ClearButtonVisible = True
        Me.dtiT1.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiT1.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiT1.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiT1.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiT1.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiT1.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiT1.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiT1.MonthCalendar.DisplayMonth = New Date(2020, 4, 1, 0, 0, 0, 0)
        Me.dtiT1.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiT1.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiT1.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiT1.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiT1.MonthCalendar.TodayButtonVisible = True
        Me.dtiT1.Name = "dtiT1"
        Me.dtiT1.Size = New System.Drawing.Size(64, 21)
        Me.dtiT1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtiT1.TabIndex = 6
        '
        'chkT4
        '
        Me.chkT4.AutoSize = True
        Me.chkT4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chkT4.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.chkT4.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.chkT4.BackgroundStyle.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarCaptionText
        Me.chkT4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkT4.CheckBoxPosition = DevComponents.DotNetBar.eCheckBoxPosition.Right
        Me.chkT4.Location = New System.Drawing.Point(36, 47)
        Me.chkT4.Name = "chkT4"
        Me.chkT4.Size = New System.Drawing.Size(41, 16)
        Me.chkT4.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkT4.TabIndex = 3
        Me.chkT4.Text = "T4"
        '
        'txtCc
        '
        '
        '
        '
        Me.txtCc.Border.Class = "TextBoxBorder"
        Me.txtCc.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCc.Location = New System.Drawing.Point(85, 88)
        Me.txtCc.Name = "txtCc"
        Me.txtCc.PreventEnterBeep = True
        Me.txtCc.Size = New System.Drawing.Size(29, 21)
        Me.txtCc.TabIndex = 10
        '
        'LabelX6
        '
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX6.ForeColor = System.Drawing.Color.Green
        Me.LabelX6.Location = New System.Drawing.Point(12, 88)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(67, 21)
        Me.LabelX6.TabIndex = 296
        Me.LabelX6.Text = "cc/hr"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'chkAll
        '
        Me.chkAll.Location = New System.Drawing.Point(327, 61)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Properties.Caption = "전체"
        Me.chkAll.Size = New System.Drawing.Size(61, 20)
        Me.chkAll.TabIndex = 297
        '
        'frmYongbupChamgo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(394, 246)
        Me.Controls.Add(Me.chkAll)
        Me.Controls.Add(Me.txtCc)
        Me.Controls.Add(Me.LabelX6)
        Me.Controls.Add(Me.pnlActing)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtChamgo)
        Me.Controls.Add(Me.txtGtt)
        Me.Controls.Add(Me.cmbYongbup)
        Me.Controls.Add(Me.txtMyung)
        Me.Controls.Add(Me.txtBrGubun)
        Me.Controls.Add(Me.txtMCode)
        Me.Controls.Add(Me.txtYsCode)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.LabelX1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmYongbupChamgo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "진료실용법참고"
        Me.pnlActing.ResumeLayout(False)
        Me.pnlActing.PerformLayout()
        CType(Me.dtiT6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtiT5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtiT4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtiT3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtiT2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtiT1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAll.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtYsCode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtMCode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtBrGubun As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtMyung As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cmbYongbup As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents txtGtt As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtChamgo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnOK As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents pnlActing As System.Windows.Forms.GroupBox
    Friend WithEvents dtiT6 As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents dtiT5 As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents dtiT4 As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents dtiT3 As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents dtiT2 As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents chkT4 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkT3 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkT2 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkT1 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkT5 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkT6 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents dtiT1 As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents txtCc As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkAll As DevExpress.XtraEditors.CheckEdit
End Class
