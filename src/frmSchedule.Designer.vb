<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSchedule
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSchedule))
        Me.CalendarView1 = New DevComponents.DotNetBar.Schedule.CalendarView()
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.btn_Day = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_Week = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_Month = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_Year = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_TimeLine = New DevComponents.DotNetBar.ButtonItem()
        Me.DateNavigator1 = New DevComponents.DotNetBar.Schedule.DateNavigator()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CalendarView1
        '
        Me.CalendarView1.AutoScrollMinSize = New System.Drawing.Size(252, 1029)
        Me.CalendarView1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CalendarView1.ContainerControlProcessDialogKey = True
        Me.CalendarView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarView1.HighlightCurrentDay = True
        Me.CalendarView1.Is24HourFormat = True
        Me.CalendarView1.LabelTimeSlots = True
        Me.CalendarView1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.CalendarView1.Location = New System.Drawing.Point(0, 61)
        Me.CalendarView1.MultiUserTabHeight = 20
        Me.CalendarView1.Name = "CalendarView1"
        Me.CalendarView1.Size = New System.Drawing.Size(452, 526)
        Me.CalendarView1.TabIndex = 0
        Me.CalendarView1.Text = "CalendarView1"
        Me.CalendarView1.TimeIndicator.BorderColor = System.Drawing.Color.Empty
        Me.CalendarView1.TimeIndicator.Tag = Nothing
        Me.CalendarView1.TimeSlotDuration = 30
        '
        'Bar1
        '
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bar1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar1.IsMaximized = False
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btn_Day, Me.btn_Week, Me.btn_Month, Me.btn_Year, Me.btn_TimeLine})
        Me.Bar1.Location = New System.Drawing.Point(0, 0)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(452, 31)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.Bar1.TabIndex = 1
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "Bar1"
        '
        'btn_Day
        '
        Me.btn_Day.Checked = True
        Me.btn_Day.Name = "btn_Day"
        Me.btn_Day.OptionGroup = "View"
        Me.btn_Day.Text = "Day"
        '
        'btn_Week
        '
        Me.btn_Week.Name = "btn_Week"
        Me.btn_Week.OptionGroup = "View"
        Me.btn_Week.Text = "Week"
        '
        'btn_Month
        '
        Me.btn_Month.Name = "btn_Month"
        Me.btn_Month.OptionGroup = "View"
        Me.btn_Month.Text = "Month"
        '
        'btn_Year
        '
        Me.btn_Year.Name = "btn_Year"
        Me.btn_Year.OptionGroup = "View"
        Me.btn_Year.Text = "Year"
        '
        'btn_TimeLine
        '
        Me.btn_TimeLine.Name = "btn_TimeLine"
        Me.btn_TimeLine.OptionGroup = "View"
        Me.btn_TimeLine.Text = "TimeLine"
        '
        'DateNavigator1
        '
        Me.DateNavigator1.CalendarView = Me.CalendarView1
        Me.DateNavigator1.CanvasColor = System.Drawing.SystemColors.Control
        Me.DateNavigator1.DisabledBackColor = System.Drawing.Color.Empty
        Me.DateNavigator1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DateNavigator1.Location = New System.Drawing.Point(0, 31)
        Me.DateNavigator1.Name = "DateNavigator1"
        Me.DateNavigator1.Size = New System.Drawing.Size(452, 30)
        Me.DateNavigator1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DateNavigator1.TabIndex = 2
        Me.DateNavigator1.Text = "DateNavigator1"
        '
        'frmSchedule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(452, 587)
        Me.Controls.Add(Me.CalendarView1)
        Me.Controls.Add(Me.DateNavigator1)
        Me.Controls.Add(Me.Bar1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSchedule"
        Me.Text = "환자 스케줄"
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CalendarView1 As DevComponents.DotNetBar.Schedule.CalendarView
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents btn_Day As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_Week As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_Month As DevComponents.DotNetBar.ButtonItem
    Private WithEvents btn_Year As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_TimeLine As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents DateNavigator1 As DevComponents.DotNetBar.Schedule.DateNavigator
End Class
