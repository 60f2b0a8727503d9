' Stand-in for the maker's cspModCommon.modCommon module (nursing part): the text helper of the check-record screen and
' the checks made before a nursing note is written at a time the patient is away.
Namespace cspModCommon
    Partial Public Module modCommon
        ''' <summary>Drops the trailing line breaks of a text box's text; returns the lines left.</summary>
        Public Function TextReturn(box As Object) As String()
            box.Text = CStr(box.Text & "").TrimEnd(ChrW(13), ChrW(10))
            Return CStr(box.Text).Split({vbCrLf, vbLf}, StringSplitOptions.None)
        End Function

        ''' <summary>True (reason set) when the patient has a physiotherapy appointment (ptschedule) on ymd at time (HHmm).</summary>
        Public Function ptScheduleCheck(chart As String, ymd As String, time As String, ByRef reason As String) As Boolean
            Dim t = Strings.Left(time & "", 4)
            Dim ps = CType(DpQueryFirst(Of Object)(DbConnection, "SELECT ps_stime, ps_etime, ps_ysmyung FROM ptschedule WHERE ps_chart = @chart AND ps_ymd = @ymd AND ps_stime <= @t AND ps_etime > @t AND ps_etc3 <> '1' ORDER BY ps_stime LIMIT 1",
                                                   New With {chart, ymd, t}, WSREC.DBDir), IDictionary(Of String, Object))
            If ps Is Nothing Then Return False
            reason = $"{Format(Val(ps("ps_stime")), "00:00")} ~ {Format(Val(ps("ps_etime")), "00:00")} 물리치료({Trim(ps("ps_ysmyung") & "")}) 일정이 있습니다."
            Return True
        End Function

        ''' <summary>True (reason set) when the patient is on a stay-over (sol, not cancelled) on ymd at time (HHmm[ss]).</summary>
        Public Function stayOverCheck(chart As String, ymd As String, time As String, ByRef reason As String) As Boolean
            Dim at = ymd & Strings.Left(time & "000000", 6)
            Dim so = DpQueryFirst(Of StayOverListModel)(DbConnection, "SELECT sol_index `index`, sol_chart chart, sol_symd symd, sol_stime stime, sol_eymd eymd, sol_etime etime FROM sol WHERE sol_chart = @chart AND sol_check <> '1' AND CONCAT(sol_symd, sol_stime) <= @at AND CONCAT(sol_eymd, sol_etime) >= @at LIMIT 1",
                                                        New With {chart, at}, WSREC.DBDir)
            If so Is Nothing Then Return False
            reason = $"{Format(Val(so.symd), "0000-00-00")} {Format(Val(Strings.Left(so.stime, 4)), "00:00")} ~ {Format(Val(so.eymd), "0000-00-00")} {Format(Val(Strings.Left(so.etime, 4)), "00:00")} 외박 중입니다."
            Return True
        End Function
    End Module
End Namespace
