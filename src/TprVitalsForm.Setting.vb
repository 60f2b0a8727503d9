Imports cspModCommon
Imports cspModCommon.modCommon

Partial Public Class TprVitalsForm
    Inherits System.Windows.Forms.UserControl

    ''' <summary>Sets the day of the host's schedule and the print period (the 15 days up to it), then shows the sheet.</summary>
    Public Sub Environment_Setting()
        If Public_Main Is Nothing Then Exit Sub
        NowDay = Public_Main.Schedule
        EndDay = NowDay
        StartDay = NowDay.AddDays(-14)
        PeriodStartInput.Value = StartDay
        PeriodEndInput.Value = EndDay
        Call mSearch()
    End Sub

    ''' <summary>Empties the sheet: values, day keys, the day columns' tags and colours.</summary>
    Public Sub mCancel()
        With VitalSpread.Sheets(0)
            For r As Integer = 0 To .RowCount - 1
                For c As Integer = 0 To .ColumnCount - 1
                    .Cells(r, c).Value = Nothing
                    .Cells(r, c).Tag = Nothing
                Next
            Next
            For c As Integer = 0 To .ColumnCount - 1
                .Columns(c).Tag = Nothing
            Next
        End With
    End Sub

    ''' <summary>The key of the patient's record of the day, 0 when there is none.</summary>
    Private Function NTPRAutoValue(ByVal Chart As String, ByVal Ymd As String) As Double
        Dim r = DpQueryFirst(Of Object)(DbConnection, "SELECT ntpr_auto FROM nstpr WHERE ntpr_chart = @Chart AND ntpr_ymd = @Ymd ORDER BY ntpr_auto DESC LIMIT 1",
                                        New With {.Chart = Chart, .Ymd = Ymd}, WSREC.DBDir)
        Return If(r Is Nothing, 0, CDbl(r.ntpr_auto))
    End Function
End Class
