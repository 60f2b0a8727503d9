' Draws the month named in lbl_NextYM into the spr_Next sheet as a six-week grid, with one day in
' each even column, and colours each day by weekday, by whether it falls in that month, and by
' whether the gh table holds a row for its date.
Option Explicit On
Imports GrapeCity
Imports DevComponents
Imports FarPoint.Win.Spread
Imports cspModCommon


Partial Public Class frmCalendarList
    Inherits DevComponents.DotNetBar.OfficeForm


    ''' <summary>
    ''' Value only controls whether today's cell becomes active; any non-empty Value skips that.
    ''' </summary>
    Private Sub Next_Inital(Optional Value As String = "")
        Dim tdt As New DataTable
        Dim msql As String
        ' lbl_NextYM must form a valid date once "-01" is appended, or CDate throws.
        Dim mNowDate As Date = CDate(lbl_NextYM.Text & "-01")
        Dim mWeek As Integer = 0
        Dim I As Integer

        ' Clears columns 1 to 14 first, so the odd columns, which this pass never writes, lose any
        ' text and back colour left from before.
        For mWeek = 0 To 5
            For I = 1 To 14
                spr_Next.Sheets(0).Cells(mWeek, I).Value = ""
                spr_Next.Sheets(0).Cells(mWeek, I).BackColor = Color.White
            Next
        Next

        Dim mdate1 As New Date(mNowDate.Year, mNowDate.Month, 1)
        Dim mdate2 As Date
        ' Weekday counts Sunday as 1, so a 1st on Wednesday (4) steps back to the Saturday before
        ' it, and the first AddDays lands on Sunday.
        mdate2 = DateAdd("d", -Weekday(mdate1), mdate1)

        For mWeek = 0 To 5
            For I = 1 To 7
                mdate2 = mdate2.AddDays(1)
                ' Sunday goes in column 2 and Saturday in column 14; the cell shows only the day,
                ' while Tag keeps the full date.
                spr_Next.Sheets(0).Cells(mWeek, Weekday(mdate2) * 2).Value = Format(mdate2, "dd")
                spr_Next.Sheets(0).Cells(mWeek, Weekday(mdate2) * 2).Tag = Format(mdate2, "yyyyMMdd")

                If Format(mdate1, "yyyyMM") = Format(mdate2, "yyyyMM") Then
                    If Weekday(mdate2) = 1 Then
                        spr_Next.Sheets(0).Cells(mWeek, Weekday(mdate2) * 2).ForeColor = Color.Red
                    ElseIf Weekday(mdate2) = 7 Then
                        spr_Next.Sheets(0).Cells(mWeek, Weekday(mdate2) * 2).ForeColor = Color.Blue
                    Else
                        spr_Next.Sheets(0).Cells(mWeek, Weekday(mdate2) * 2).ForeColor = Color.Black
                    End If
                    If Value = "" AndAlso Format(mdate2, "yyyyMMdd") = Format(Now(), "yyyyMMdd") Then
                        spr_Next.Sheets(0).SetActiveCell(mWeek, Weekday(mdate2) * 2)
                    End If
                    msql = ""
                    msql = msql & vbLf & "Select gh_ymd from gh"
                    msql = msql & vbLf & "where gh_ymd = '" & Format(mdate2, "yyyyMMdd") & "'"
                    ' Runs one query per in-month day, and a matching gh row turns that day red.
                    If modCommon.My_SELECT(modCommon.DbConnection, msql, modCommon.WSREC.DBDir).Rows.Count > 0 Then
                        spr_Next.Sheets(0).Cells(mWeek, Weekday(mdate2) * 2).ForeColor = Color.Red
                    End If

                Else
                    ' Days outside the month still fill the grid, in dark gray.
                    spr_Next.Sheets(0).Cells(mWeek, Weekday(mdate2) * 2).ForeColor = Color.DarkGray
                End If
            Next
        Next

        Exit Sub

    End Sub

End Class
