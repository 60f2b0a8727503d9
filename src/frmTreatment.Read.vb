' Turns nursing-record data rows into NursingRecord values and looks up keys in the ntp, ntps and
' ns tables. The lookups build SQL text, doubling any single quotes in string criteria, and run it
' through My_SELECT on DbConnection. The ntp and ns lookups take the chart, admission date and
' record date from CurrentPatient. When no row matches, the key lookups return 0 and the sequence
' lookup returns 1.
Imports cspModCommon.modCommon
Imports cspModels
Imports FarPoint.Win.Input
Imports FarPoint.Win.Spread
Imports FarPoint.Win

Partial Public Class frmTreatment
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Maps one ns row column by column onto a new record.
    ''' </summary>
    Public Function nsReadFromRs(ByVal dR As DataRow) As NursingRecord

        Dim tmp As NursingRecord = Nothing
        tmp.Auto = dR("ns_auto")
        ' Appending "" turns a DBNull column into an empty string before Trim, so null text
        ' columns come back as "".
        tmp.Saup = Trim(dR("ns_saup") & "")
        tmp.Chart = Trim(dR("ns_chart") & "")
        tmp.Ibymd = Trim(dR("ns_ibymd") & "")
        tmp.Ymd = Trim(dR("ns_ymd") & "")
        tmp.Dup = dR("ns_dup")
        tmp.Time = Trim(dR("ns_time") & "")
        tmp.Teymd = Trim(dR("ns_teymd") & "")
        tmp.Yuhyung = Trim(dR("ns_yuhyung") & "")
        tmp.bsCode = Trim(dR("ns_bscode") & "")

        tmp.Jinchal = Trim(dR("ns_jinchal") & "")
        tmp.Suname = Trim(dR("ns_suname") & "")

        tmp.Nurse = Trim(dR("ns_nurse") & "")
        tmp.Weymd = Trim(dR("ns_weymd") & "")
        tmp.Neyong1 = Trim(dR("ns_neyong1") & "")
        tmp.Neyong2 = Trim(dR("ns_neyong2") & "")
        tmp.USERNAME = Trim(dR("ns_username") & "")
        tmp.ntpsAuto = dR("ns_ntpsauto")
        tmp.Etc1 = Trim(dR("ns_etc1") & "")
        tmp.Etc2 = Trim(dR("ns_etc2") & "")
        tmp.Etc3 = Trim(dR("ns_etc3") & "")
        tmp.Etc4 = Trim(dR("ns_etc4") & "")
        tmp.Etc5 = Trim(dR("ns_etc5") & "")
        tmp.NeyongRTF1 = Trim(dR("ns_neyong1rtf") & "")
        tmp.NeyongRTF2 = Trim(dR("ns_neyong2rtf") & "")
        tmp.inDate = Trim(dR("ns_indate") & "")
        tmp.Update = Trim(dR("ns_update") & "")
        tmp.dcDate = Trim(dR("ns_dcdate") & "")
        tmp.upUser = Trim(dR("ns_upuser") & "")
        tmp.dcUser = Trim(dR("ns_dcuser") & "")

        ' The sign fields are always cleared here, while the matching cert columns are still read
        ' below.
        tmp.inSign = ""
        tmp.upSign = ""
        tmp.dcSign = ""

        tmp.inCert = Trim(dR("ns_incert") & "")
        tmp.upCert = Trim(dR("ns_upcert") & "")
        tmp.dcCert = Trim(dR("ns_dccert") & "")

        tmp.Etc6 = Trim(dR("ns_etc6") & "")
        tmp.Etc7 = Trim(dR("ns_etc7") & "")
        tmp.Etc8 = Trim(dR("ns_etc8") & "")
        tmp.Etc9 = Trim(dR("ns_etc9") & "")
        tmp.Etc10 = Trim(dR("ns_etc10") & "")

        tmp.Shift = Trim(dR("ns_shift") & "")
            ' The age comes from the record date and the sex returned for this chart.
            Dim tSex As String = wjBirthSeek(tmp.Chart, tmp.Sex)
            ' Val reads the leading number from the first three characters, so the first three
            ' characters "45 " give 45, and a text start gives 0.
            tmp.Age = Val(Strings.Left(AgeCalculate(tmp.Ymd, tSex), 3))

            ' These o-fields copy the values as loaded, kept apart from the fields the form may
            ' later change.
            tmp.oTime = tmp.Time
        tmp.oNeyong1 = tmp.Neyong1
        tmp.oNeyong2 = tmp.Neyong2
        tmp.oNurse = tmp.Nurse
        tmp.oImportant = tmp.Etc4

        nsReadFromRs = tmp

    End Function
    ''' <summary>
    ''' Returns the first ntps_auto matching the ntp key, shift and dup, or 0 when none match. The
    ''' numbers go into the SQL unquoted.
    ''' </summary>
    Public Function ntpsAutoSeek(ByVal NtpAuto As Double, ByVal nShift As String, ByVal Dup As Integer) As Double
        Dim dt As DataTable
        Dim S As String

        S = " SELECT ntps_auto FROM ntps "
        S = S + " WHERE ntps_ntpauto = " & NtpAuto & " "
        S = S + " AND ntps_shift = '" & Replace(nShift & "", "'", "''") & "' "
        S = S + " AND ntps_dup = " & Dup & " "
        dt = My_SELECT(DbConnection, S, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            ntpsAutoSeek = 0
        Else
            ntpsAutoSeek = dt.Rows(0).Item("ntps_auto")
        End If
        dt = Nothing

    End Function

    Public Function ntpAutoSeek() As Double

        Dim dt As DataTable
        Dim Sh1 As String

        ' Only the first character of the shift combo text is the shift key, so a text starting
        ' with "D" matches ntp_shift 'D'.
        Sh1 = Microsoft.VisualBasic.Left(cmbShift.Text, 1)

        Dim S As String
        S = " SELECT ntp_auto FROM ntp "
        S = S & " WHERE ntp_ymd = '" & Replace(CurrentPatient.Ymd & "", "'", "''") & "' "
        S = S & " AND ntp_ibymd = '" & Replace(CurrentPatient.Ibymd & "", "'", "''") & "' "
        S = S & " AND ntp_chart = '" & Replace(CurrentPatient.Chart & "", "'", "''") & "' "
        S = S & " AND ntp_shift = '" & Replace(Sh1 & "", "'", "''") & "' "
        dt = My_SELECT(DbConnection, S, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            ntpAutoSeek = 0
        Else
            ' There is no ORDER BY, so with several matches the key comes from whichever row the
            ' query returns first.
            ntpAutoSeek = dt.Rows(0).Item("ntp_auto")
        End If
        dt = Nothing

    End Function

    ''' <summary>
    ''' Works out the next ns_dup for the patient's chart, admission date and record date.
    ''' </summary>
    Private Function nsDupSeek() As Integer
        Dim dt As DataTable
        Dim S As String

        S = " SELECT ns_dup FROM ns "
        S = S & " WHERE ns_chart = '" & Replace(CurrentPatient.Chart & "", "'", "''") & "' "
        S = S & " AND ns_ibymd = '" & Replace(CurrentPatient.Ibymd & "", "'", "''") & "' "
        S = S & " AND ns_ymd = '" & Replace(CurrentPatient.Ymd & "", "'", "''") & "' "
        ' Rows with ns_dc '1' are skipped, so their numbers do not raise the next value.
        S = S & " AND ns_dc <> '1' "
        S = S & " ORDER BY ns_dup DESC "
        dt = My_SELECT(DbConnection, S, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            nsDupSeek = 1
        Else
            ' Sorting descending puts the highest dup first, so existing dups 1, 2 and 3 give 4.
            nsDupSeek = Val(dt.Rows(0).Item("ns_dup")) + 1
        End If
        dt = Nothing

    End Function

End Class
