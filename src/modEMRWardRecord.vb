''' <summary>
''' The ward's nursing record (ns) and admission (간호) records, the EMR signature settings of the
''' ward screens, and the nursing-record look-ups and change log they share.
''' </summary>
Public Module modEMRWardRecord

    ''' <summary>One nursing record line (table ns); the o* fields keep the values as read.</summary>
    Public Structure NursingRecord
        Public Auto As Double
        Public Saup As String
        Public Chart As String
        Public Ibymd As String
        Public Ymd As String
        Public Dup As Integer
        Public Time As String
        Public Teymd As String
        Public Weymd As String
        Public Yuhyung As String
        Public bsCode As String
        Public Jinchal As String
        Public Suname As String
        Public Jumin As String
        Public Sex As String
        Public Age As Integer
        Public Nurse As String
        Public Neyong1 As String
        Public Neyong2 As String
        Public NeyongRTF1 As String
        Public NeyongRTF2 As String
        Public USERNAME As String
        Public ntpsAuto As Double
        Public Etc1, Etc2, Etc3, Etc4, Etc5, Etc6, Etc7, Etc8, Etc9, Etc10 As String
        Public inDate, Update, dcDate, upUser, dcUser As String
        Public inSign, upSign, dcSign, inCert, upCert, dcCert As String
        Public Shift As String
        Public oTime, oNeyong1, oNeyong2, oNurse, oImportant As String
    End Structure

    ''' <summary>The admitted patient a ward screen works on.</summary>
    Public Structure GanhoRec
        Public Saup As String
        Public Chart As String
        Public Suname As String
        Public Jumin As String
        Public Sex As String
        Public Nai As String
        Public Ymd As String
        Public Ibymd As String
        Public Fymd As String
        Public Teymd As String
        Public Yuhyung As String
        Public Jinchal As String
        Public bsCode As String
        Public Station As String
    End Structure

    ''' <summary>The current admission and nursing record of the ward screens.</summary>
    Public Gan As GanhoRec
    Public nsR As NursingRecord
    ''' <summary>EMR signature kind (1 sign on request, 2 signed with a file) and the signature rows.</summary>
    Public EMRSIGN As Integer
    Public EMRSignFile As String = ""
    Public EMRDocSignAuto As String = ""

    Public Sub NursingRecordClear(ByRef rec As NursingRecord)
        rec = New NursingRecord With {
            .Saup = "", .Chart = "", .Ibymd = "", .Ymd = "", .Time = "", .Teymd = "", .Weymd = "", .Yuhyung = "",
            .bsCode = "", .Jinchal = "", .Suname = "", .Jumin = "", .Sex = "", .Nurse = "", .Neyong1 = "", .Neyong2 = "",
            .NeyongRTF1 = "", .NeyongRTF2 = "", .USERNAME = "", .Etc1 = "", .Etc2 = "", .Etc3 = "", .Etc4 = "", .Etc5 = "",
            .Etc6 = "", .Etc7 = "", .Etc8 = "", .Etc9 = "", .Etc10 = "", .inDate = "", .Update = "", .dcDate = "",
            .upUser = "", .dcUser = "", .inSign = "", .upSign = "", .dcSign = "", .inCert = "", .upCert = "", .dcCert = "",
            .Shift = "", .oTime = "", .oNeyong1 = "", .oNeyong2 = "", .oNurse = "", .oImportant = ""}
    End Sub

    ''' <summary>
    ''' Copies the row {table}_auto = auto of a record table (e.g. ns) into its log table ({table}logs)
    ''' with the kind of change: A added, U updated, D deleted.
    ''' </summary>
    Public Sub nsLogsInsertFromAuto(auto As Double, gubun As String, table As String)
        Dim db = cspModCommon.modCommon.WSREC.DBDir
        SeekExecute(db, $"CREATE TABLE IF NOT EXISTS {table}logs SELECT CAST('' AS CHAR(1)) AS log_gubun, CAST('' AS CHAR(14)) AS log_date, t.* FROM {table} t WHERE 1 = 0")
        SeekExecute(db, $"INSERT INTO {table}logs SELECT @p0, @p1, t.* FROM {table} t WHERE {table}_auto = @p2", gubun, Format(Now, "yyyyMMddHHmmss"), auto)
    End Sub

    ''' <summary>True when someone other than the user wrote a live nursing record for the patient on the date.</summary>
    Public Function nsUserSeek(Chart As String, Ymd As String, userId As String) As Boolean
        Return SeekValue(cspModCommon.modCommon.WSREC.DBDir, "SELECT 1 FROM ns WHERE ns_chart = @p0 AND ns_ymd = @p1 AND ns_username <> @p2 AND ns_dc <> '1'", Chart, Ymd, userId) IsNot Nothing
    End Function

    ''' <summary>Next line number of the patient's nursing records on the date.</summary>
    Public Function nsMaxDupSeek(Chart As String, Ymd As String) As Integer
        Return CInt(Val(SeekValue(cspModCommon.modCommon.WSREC.DBDir, "SELECT MAX(ns_dup) FROM ns WHERE ns_chart = @p0 AND ns_ymd = @p1", Chart, Ymd) & "")) + 1
    End Function

    ''' <summary>ns_auto of the patient's latest live nursing record at the date and time (0 when none).</summary>
    Public Function nsAutoSeek(Chart As String, Ymd As String, nsTime As String) As Double
        Return Val(SeekValue(cspModCommon.modCommon.WSREC.DBDir, "SELECT MAX(ns_auto) FROM ns WHERE ns_chart = @p0 AND ns_ymd = @p1 AND ns_time = @p2 AND ns_dc <> '1'", Chart, Ymd, nsTime) & "")
    End Function

    ''' <summary>
    ''' nsd_auto of the patient's live check-record row (nsdrg) of the date for the code, within the nursing record
    ''' nsAuto when it is given (0 when none). byItem matches the item of a valued code ("D-03-4" matches "D-03-...").
    ''' </summary>
    Public Function nsDRGAutoSeek(Chart As String, Ymd As String, nsAuto As Double, Code As String, byItem As Boolean) As Double
        Dim sql = "SELECT MAX(nsd_auto) FROM nsdrg WHERE nsd_chart = @p0 AND nsd_ymd = @p1 AND nsd_dc <> '1'"
        sql &= If(byItem, " AND nsd_code LIKE CONCAT(@p2, '%')", " AND nsd_code = @p2")
        If nsAuto > 0 Then sql &= " AND nsd_nsauto = @p3"
        Dim item = If(byItem AndAlso Code.Contains("-"), Left(Code, Code.LastIndexOf("-"c) + 1), Code)
        Return Val(SeekValue(cspModCommon.modCommon.WSREC.DBDir, sql, Chart, Ymd, item, nsAuto) & "")
    End Function

    ''' <summary>nsd_auto of the check-record row just written for the nursing record, date and code (0 when none).</summary>
    Public Function nsdAutoSeek(nsAuto As Double, Chart As String, Ymd As String, Code As String) As Double
        Return Val(SeekValue(cspModCommon.modCommon.WSREC.DBDir, "SELECT MAX(nsd_auto) FROM nsdrg WHERE nsd_nsauto = @p0 AND nsd_chart = @p1 AND nsd_ymd = @p2 AND nsd_code = @p3 AND nsd_dc <> '1'", nsAuto, Chart, Ymd, Code) & "")
    End Function

    ''' <summary>Reads the nursing record ns_auto = auto into rec; False when there is none.</summary>
    Public Function nsReadFromAuto(auto As Double, ByRef rec As NursingRecord) As Boolean
        Dim dt = SeekTable(cspModCommon.modCommon.WSREC.DBDir, "SELECT * FROM ns WHERE ns_auto = @p0", auto)
        If dt.Rows.Count = 0 Then Return False
        Dim r = dt.Rows(0)
        Dim s = Function(c As String) If(dt.Columns.Contains("ns_" & c), Trim(r("ns_" & c) & ""), "")
        NursingRecordClear(rec)
        rec.Auto = Val(s("auto")) : rec.Saup = s("saup") : rec.Chart = s("chart") : rec.Ibymd = s("ibymd")
        rec.Ymd = s("ymd") : rec.Dup = CInt(Val(s("dup"))) : rec.Time = s("time") : rec.Teymd = s("teymd")
        rec.Weymd = s("weymd") : rec.Yuhyung = s("yuhyung") : rec.bsCode = s("bscode") : rec.Jinchal = s("jinchal")
        rec.Suname = s("suname") : rec.Nurse = s("nurse") : rec.Neyong1 = s("neyong1") : rec.Neyong2 = s("neyong2")
        rec.USERNAME = s("username") : rec.ntpsAuto = Val(s("ntpsauto")) : rec.Etc4 = s("etc4") : rec.Shift = s("shift")
        rec.oTime = rec.Time : rec.oNeyong1 = rec.Neyong1 : rec.oNeyong2 = rec.Neyong2 : rec.oNurse = rec.Nurse : rec.oImportant = rec.Etc4
        Return True
    End Function

End Module
