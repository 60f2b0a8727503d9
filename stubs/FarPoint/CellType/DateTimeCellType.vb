' Stand-in for FarPoint.Win.Spread.CellType.DateTimeCellType: a date or time cell shown in its format.
Imports System.Globalization

Namespace FarPoint.Win.Spread.CellType
    Public Class DateTimeCellType
        Inherits BaseCellType

        Public Property DateTimeFormat As DateTimeFormat = DateTimeFormat.ShortDate
        ''' <summary>The .NET format used by the Custom and UserDefined formats.</summary>
        Public Property UserDefinedFormat As String = ""
        ''' <summary>What an empty cell shows.</summary>
        Public Property NullDisplay As String = ""
        Public Property EditorValue As DateTimeEditorValue = DateTimeEditorValue.String
        Public Property Calendar As Calendar
        Public Property CalendarSurroundingDaysColor As System.Drawing.Color
        Public Property MaximumTime As TimeSpan = TimeSpan.FromDays(1) - TimeSpan.FromTicks(1)
        Public Property TimeDefault As Date

        ''' <summary>The .NET format string of the chosen format.</summary>
        Private ReadOnly Property Pattern As String
            Get
                Select Case DateTimeFormat
                    Case DateTimeFormat.TimeOnly : Return CultureInfo.CurrentCulture.DateTimeFormat.LongTimePattern
                    Case DateTimeFormat.Custom, DateTimeFormat.UserDefined
                        If UserDefinedFormat <> "" Then Return UserDefinedFormat
                End Select
                Return CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
            End Get
        End Property

        Public Overrides Function FormatValue(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) OrElse value.ToString().Trim() = "" Then Return NullDisplay
            Dim d As Date
            If TypeOf value Is Date Then
                d = CDate(value)
            ElseIf Not ToDate(value.ToString(), d) Then
                Return value.ToString()
            End If
            Return d.ToString(Pattern)
        End Function

        ''' <summary>The typed text as a Date, or as the text in the cell's format, as EditorValue asks.
        ''' A text that reads as no date is kept as typed.</summary>
        Public Overrides Function ParseText(text As String) As Object
            If text Is Nothing OrElse text.Trim() = "" OrElse text = NullDisplay Then
                Return If(EditorValue = DateTimeEditorValue.DateTime, Nothing, "")
            End If
            Dim d As Date
            If Not ToDate(text, d) Then Return text
            If d.TimeOfDay > MaximumTime Then d = d.Date + MaximumTime
            If EditorValue = DateTimeEditorValue.DateTime Then Return d
            Return d.ToString(Pattern)
        End Function

        Private Function ToDate(text As String, ByRef d As Date) As Boolean
            text = text.Trim()
            Return Date.TryParseExact(text, Pattern, CultureInfo.CurrentCulture, DateTimeStyles.None, d) OrElse
                Date.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.None, d)
        End Function
    End Class
End Namespace
