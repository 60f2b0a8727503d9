Imports cspCalculateStructure.clsCalculateStructure
Imports FarPoint.Win.Spread

Partial Public Class frmCalendar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the month of DateSelector for the main window's patient (blank Jinchal or Yuhyung: the patient's own).
    ''' Returns True when the chosen day is the visit already loaded, so the caller loads the patient again only for
    ''' another day or type.
    ''' </summary>
    Public Function CalendarSetting(Jinchal As String, Yuhyung As String) As Boolean
        Dim JR As jrRecord = Public_Main.JR
        If Trim(Jinchal) = "" Then Jinchal = JR.Jinchal
        If Trim(Yuhyung) = "" Then Yuhyung = JR.Yuhyung

        CalSetting = True
        Try
            If Trim(JR.Chart) = "" Or Trim(Yuhyung) = "" Or Trim(JR.Saup) = "" Or Trim(JR.Weibgu) = "" Then
                calClear()
            Else
                CalSet(JR.Saup, JR.Weibgu, JR.Chart, Yuhyung, Jinchal)
            End If
        Finally
            CalSetting = False
        End Try

        Return Trim(JR.Chart) <> "" AndAlso JR.Ymd = Format(DateSelector.Value, "yyyyMMdd") AndAlso Trim(JR.Yuhyung) = Trim(Yuhyung)
    End Function

    ''' <summary>The ER box: the patient list shows only ER registrations while it is checked.</summary>
    Public Function IsErChecked() As Boolean
        Return opt_er.Checked
    End Function

    ''' <summary>Paints through the setter unless the user is working in the grid (it has the focus).</summary>
    Private Sub setBackColorIfNoFocus(setter As Action(Of Color), spread As FpSpread, color As Color)
        If Not spread.Focused Then setter(color)
    End Sub

    Private Sub btn_CalList_Click(sender As Object, e As EventArgs) Handles btn_CalList.Click
        Dim f As New frmCalendarList With {.Private_Main = Me, .DBNAME = DBNAME, .JITEM = JITEM, .JRTABLE = JRTABLE}
        f.CalLoad(Format(DateSelector.Value, "yyyyMM"))
        f.ShowDialog(Me)
    End Sub

    Private Sub btn_toDay_Click(sender As Object, e As EventArgs) Handles btn_toDay.Click
        DateSelector.Value = Today
        CalendarSetting(Public_Main.JR.Jinchal, "")
    End Sub

    ''' <summary>Inpatient or outpatient (the outpatient and ER boxes uncheck it): the main window works on that side and
    ''' the patient list is searched again.</summary>
    Private Sub opt_Ib_CheckedChanged(sender As Object, e As EventArgs) Handles opt_Ib.CheckedChanged
        If Public_Main Is Nothing Then Return
        Public_Main.Weibgu = If(opt_Ib.Checked, "1", "2")
        Public_Main.frmJd_ib?.mSearch()
    End Sub

    Private Sub opt_er_CheckedChanged(sender As Object, e As EventArgs) Handles opt_er.CheckedChanged
        If Public_Main Is Nothing Then Return
        Public_Main.frmJd_ib?.mSearch()
    End Sub

End Class
