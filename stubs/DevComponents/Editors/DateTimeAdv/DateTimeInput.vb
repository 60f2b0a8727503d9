' Stand-in for DevComponents.Editors.DateTimeAdv.DateTimeInput: a date/time input built on DateTimePicker. It can be
' empty (Value = Date.MinValue, shown blank), and shows its custom and clear buttons as small buttons inside it.
Imports DevComponents.Editors

Namespace DevComponents.Editors.DateTimeAdv
    Public Class DateTimeInput
        Inherits System.Windows.Forms.DateTimePicker
        Implements System.ComponentModel.ISupportInitialize

        Private mReady As Boolean
        Private mFormat As eDateTimePickerFormat = eDateTimePickerFormat.Short
        Private mCustom As String = ""
        Private mEmpty As Boolean
        Private mDropped As Boolean
        Private mSetting As Boolean
        Private ReadOnly buttons As New List(Of KeyValuePair(Of InputButtonSettings, Button))

        Public Event ButtonCustomClick As EventHandler
        Public Event ButtonCustom2Click As EventHandler

        Public Sub New()
            MonthCalendar.Changed = Sub() MyBase.ShowUpDown = Not MonthCalendar.Visible
            AddButton(ButtonCustom, Sub() RaiseEvent ButtonCustomClick(Me, EventArgs.Empty))
            AddButton(ButtonCustom2, Sub() RaiseEvent ButtonCustom2Click(Me, EventArgs.Empty))
            ButtonClear.Text = "×"
            AddButton(ButtonClear, Sub() Value = Date.MinValue)
            ApplyFormat()
            mReady = True
        End Sub

        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        Public ReadOnly Property MonthCalendar As New MonthCalendarAdv
        ''' <summary>
        ''' ButtonDropDown gets no button here, so hiding it leaves the picker's own arrow shown; in
        ''' DotNetBar its Visible setting hides the drop-down button.
        ''' </summary>
        Public ReadOnly Property ButtonDropDown As New InputButtonSettings With {.Visible = True}
        Public ReadOnly Property ButtonCustom As New InputButtonSettings
        Public ReadOnly Property ButtonCustom2 As New InputButtonSettings
        Public ReadOnly Property ButtonClear As New InputButtonSettings
        Public Property Style As DevComponents.DotNetBar.eDotNetBarStyle
        ''' <summary>
        ''' InputHorizontalAlignment, AutoOverwrite and AutoAdvance are only stored, so text
        ''' alignment and typing stay as in DateTimePicker, unlike DotNetBar, where they align the
        ''' text and steer typed entry.
        ''' </summary>
        Public Property InputHorizontalAlignment As eHorizontalAlignment
        Public Property WatermarkAlignment As eTextAlignment
        Public Property DateTimeSelectorVisibility As eDateTimeSelectorVisibility
        Public Property AllowEmptyState As Boolean = True
        Public Property AutoOverwrite As Boolean = True
        Public Property AutoAdvance As Boolean

        Public Shadows Property Value As Date
            Get
                Return If(mEmpty, Date.MinValue, MyBase.Value)
            End Get
            Set(v As Date)
                mSetting = True
                Try
                    SetValue(v)
                Finally
                    mSetting = False
                End Try
            End Set
        End Property

        Private Sub SetValue(v As Date)
            ' A time of day on no date (year 1, as CDate("09:00") gives) keeps its time, on the picker's first day.
            If v.Date = Date.MinValue AndAlso v > Date.MinValue Then v = MinDate.Date + v.TimeOfDay
            ' AllowEmptyState is not checked, so a value before MinDate empties the input even
            ' when it is False; DotNetBar allows the empty state only when it is True.
            If v < MinDate Then
                If mEmpty Then Return
                mEmpty = True
                ApplyFormat()
                OnValueChanged(EventArgs.Empty)
                Return
            End If
            If v > MaxDate Then v = MaxDate
            Dim wasEmpty = mEmpty
            mEmpty = False
            If wasEmpty Then ApplyFormat()
            If MyBase.Value <> v Then
                MyBase.Value = v
            ElseIf wasEmpty Then
                OnValueChanged(EventArgs.Empty)
            End If
        End Sub

        Public Shadows Property Format As eDateTimePickerFormat
            Get
                Return mFormat
            End Get
            Set(v As eDateTimePickerFormat)
                mFormat = v
                ApplyFormat()
            End Set
        End Property

        Public Shadows Property CustomFormat As String
            Get
                Return mCustom
            End Get
            Set(v As String)
                mCustom = If(v, "")
                ApplyFormat()
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                If mReady AndAlso mEmpty Then Return ""
                Return MyBase.Text
            End Get
            Set(v As String)
                If Not mReady Then MyBase.Text = v : Return
                Dim d As Date
                If String.IsNullOrWhiteSpace(v) Then
                    Value = Date.MinValue
                ElseIf (mFormat = eDateTimePickerFormat.Custom AndAlso mCustom <> "" AndAlso
                        Date.TryParseExact(v.Trim, mCustom, Nothing, Globalization.DateTimeStyles.None, d)) OrElse
                        Date.TryParse(v, d) Then
                    Value = d
                End If
            End Set
        End Property

        Public Property IsPopupCalendarOpen As Boolean
            Get
                Return mDropped
            End Get
            Set(v As Boolean)
                ' The picker's own calendar opens only by the user's hand; a request to close it is met by Escape.
                If Not v AndAlso mDropped AndAlso Focused Then SendKeys.Send("{ESC}")
            End Set
        End Property

        Private Sub ApplyFormat()
            If mEmpty Then
                MyBase.Format = DateTimePickerFormat.Custom
                MyBase.CustomFormat = " "
                Return
            End If
            Select Case mFormat
                Case eDateTimePickerFormat.Long : MyBase.Format = DateTimePickerFormat.Long
                Case eDateTimePickerFormat.Time : MyBase.Format = DateTimePickerFormat.Time
                Case eDateTimePickerFormat.Custom
                    MyBase.Format = DateTimePickerFormat.Custom
                    MyBase.CustomFormat = mCustom
                Case Else : MyBase.Format = DateTimePickerFormat.Short
            End Select
        End Sub

        Private Sub AddButton(settings As InputButtonSettings, click As Action)
            Dim b As New Button With {.Visible = False, .TabStop = False, .FlatStyle = FlatStyle.Flat, .Cursor = Cursors.Default}
            b.FlatAppearance.BorderSize = 0
            ' Only the input's own Enabled is checked; the settings' Enabled and Tooltip go
            ' unused, while DotNetBar disables such a button and shows its tooltip.
            AddHandler b.Click, Sub() If Enabled Then click()
            buttons.Add(New KeyValuePair(Of InputButtonSettings, Button)(settings, b))
            Controls.Add(b)
            settings.Changed = AddressOf LayoutButtons
        End Sub

        Private Sub LayoutButtons()
            Dim h = Math.Max(8, ClientSize.Height - 2)
            Dim x = ClientSize.Width - SystemInformation.VerticalScrollBarWidth - 1
            For Each kv In buttons
                kv.Value.Visible = kv.Key.Visible
                If Not kv.Key.Visible Then Continue For
                kv.Value.Text = kv.Key.Caption
                x -= h
                kv.Value.SetBounds(x, 1, h, h)
            Next
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            If mReady Then LayoutButtons()
        End Sub

        Protected Overrides Sub OnValueChanged(e As EventArgs)
            If mReady AndAlso mEmpty AndAlso Not mSetting Then
                ' The user picked a value while the input was empty.
                mEmpty = False
                ApplyFormat()
            End If
            MyBase.OnValueChanged(e)
        End Sub

        Protected Overrides Sub OnDropDown(e As EventArgs)
            mDropped = True
            MyBase.OnDropDown(e)
        End Sub

        Protected Overrides Sub OnCloseUp(e As EventArgs)
            mDropped = False
            MyBase.OnCloseUp(e)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            LayoutButtons()
        End Sub
    End Class
End Namespace
