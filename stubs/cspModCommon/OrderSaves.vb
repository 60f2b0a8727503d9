' Stand-in for the maker's cspModCommon helpers of saving and deleting a day's orders: the support departments'
' receipts (ch + yyyyMM, gd), consignment surcharges (dp), printers, the DUR cancel, chuna / herbal-pilot / drug
' dispensing report checks (ChunalistRepository, HerbsPresRepository, HerbsRxlRepository, DrugJojeListRepository),
' blood release (BloodoutRepository), medication times (MdData), CsXML and the JrDataServiceDomain.Methods deletes.
Imports MySql.Data.MySqlClient
Imports cspCalculateStructure.clsCalculateStructure

Namespace cspModCommon
    Partial Public Module modCommon
        Friend Sub OrderExec(db As String, sql As String, ParamArray values As Object())
            Using cmd = ParamCommand(db, sql, values), c = cmd.Connection
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Private Function OrderTableExists(db As String, table As String) As Boolean
            Return OrderSeekTable("", "SELECT 1 FROM information_schema.tables WHERE table_schema = @p0 AND table_name = @p1", If(db = "", WSREC.DBDir, db), table).Rows.Count > 0
        End Function

        ''' <summary>A value as a number (0 for Nothing, DBNull or text that is not one).</summary>
        Public Function NVC(value As Object) As Double
            If value Is Nothing OrElse IsDBNull(value) Then Return 0
            Return Val(CStr(value))
        End Function

        ''' <summary>The department (doctor_kwamok) of a doctor on ymd.</summary>
        Public Function JinchalKwamokSeek(jinchal As String, ymd As String) As String
            Dim t = OrderSeekTable("", "SELECT doctor_kwamok FROM doctor WHERE doctor_code = @p0 AND doctor_ymd <= @p1 ORDER BY doctor_ymd DESC LIMIT 1", jinchal, ymd)
            Return If(t.Rows.Count = 0, "", Trim(t.Rows(0)(0) & ""))
        End Function

        ''' <summary>The name of a class code (br_myung of br).</summary>
        Public Function brMyungSeek(bCode As String) As String
            Dim t = OrderSeekTable("", "SELECT br_myung FROM br WHERE br_code = @p0", bCode)
            Return If(t.Rows.Count = 0, "", Trim(t.Rows(0)(0) & ""))
        End Function

        ''' <summary>The surcharge rate (dp_gasanyul) of a consignment institution; ynYoyangKiho gets its institution number.</summary>
        Public Function dpGasanyulSeek(dpGubun As String, dpCode As String, ymd As String, yuhyung As String, ByRef ynYoyangKiho As String) As Integer
            Dim t = OrderSeekTable("", "SELECT dp_yoyangkiho, dp_gasanyul FROM dp WHERE dp_gubun = @p0 AND dp_code = @p1", dpGubun, dpCode)
            If t.Rows.Count = 0 Then Return 0
            ynYoyangKiho = Trim(t.Rows(0)("dp_yoyangkiho") & "")
            Return CInt(Val(t.Rows(0)("dp_gasanyul") & ""))
        End Function

        ''' <summary>True when the setting gubun/code of baselist is saved (e.g. the ward's order sequence).</summary>
        Public Function BaseListOrderPrescriptionChk(gubun As String, code As String) As Boolean
            Return OrderSeekTable("", "SELECT 1 FROM baselist WHERE bl_gubun = @p0 AND bl_code = @p1", gubun, code).Rows.Count > 0
        End Function

        ''' <summary>True when the detail kind (jCode) is received automatically by its department (baselist 자동접수).</summary>
        Public Function Bang_AutoCheck(jCode As String) As Boolean
            Return Trim(jCode) <> "" AndAlso OrderSeekTable("", "SELECT 1 FROM baselist WHERE bl_gubun = '자동접수' AND bl_code = @p0", Trim(jCode)).Rows.Count > 0
        End Function

        ''' <summary>The distinct 기왕 marks of the order lines, joined by commas (jr_etc14).</summary>
        Public Function GetGiwangString(list As List(Of String)) As String
            Return String.Join(",", list.Select(Function(s) Trim(s)).Where(Function(s) s <> "").Distinct())
        End Function

        ''' <summary>A child's dose of a line by weight: the least dose up to the least weight, then addIlto more for each
        ''' addWg of weight up to the greatest weight; never above maxIlto (when given). Without a weight rule the dose stays.</summary>
        Public Function ChildIlto(weight As Double, ilto As Double, minWg As Double, maxWg As Double, addWg As Double, minIlto As Double, addIlto As Double, maxIlto As Double) As Double
            If weight <= 0 OrElse minIlto <= 0 Then Return ilto
            Dim w = If(maxWg > 0, Math.Min(weight, maxWg), weight)
            Dim r = minIlto
            If addWg > 0 AndAlso w > minWg Then r += Math.Ceiling((w - minWg) / addWg) * addIlto
            If maxIlto > 0 AndAlso r > maxIlto Then r = maxIlto
            Return r
        End Function

        ''' <summary>
        ''' True when the order (jyAuto) of the visit is already received by its support department (ch + yyyyMM, hch for
        ''' 한방: ch_chk 1); suname gets the department's name.
        ''' </summary>
        Public Function JiwonExist(jr As jrRecord, ymd As String, code As String, jyAuto As Double, bubseo As String, ByRef suname As String, hanbang As Boolean) As Boolean
            Dim tbl = If(hanbang, "hch", "ch") & Left(ymd, 6)
            If Not OrderTableExists("", tbl) Then Return False
            If OrderSeekTable("", $"SELECT 1 FROM {tbl} WHERE ch_chart = @p0 AND ch_ymd = @p1 AND ch_yscode = @p2 AND ch_jyauto = @p3 AND ch_chk = '1' AND ch_dc <> '1'",
                              jr.Chart, ymd, code, jyAuto).Rows.Count = 0 Then Return False
            Select Case Trim(bubseo)
                Case "01" : suname = "약국"
                Case "02" : suname = "주사실"
                Case "03" : suname = "검사실"
                Case "04" : suname = "방사선실"
                Case "05" : suname = "판독실"
                Case Else : suname = "지원부서"
            End Select
            Return True
        End Function

        ''' <summary>"1" when the day's dispensing rows of gubun already hold a received one (a new line is then an added order), else "0".</summary>
        Public Function JiwonAddorderCheck(chTbl As String, gubun As String, saup As String, weibgu As String, chart As String, yuhyung As String, jinchal As String, ymd As String) As String
            If Not OrderTableExists("", chTbl) Then Return "0"
            Return If(OrderSeekTable("", $"SELECT 1 FROM {chTbl} WHERE ch_saup = @p0 AND ch_weibgu = @p1 AND ch_chart = @p2 AND ch_yuhyung = @p3 AND ch_jinchal = @p4 AND ch_ymd = @p5 AND ch_gubun = @p6 AND ch_chk = '1' AND ch_dc <> '1'",
                                      saup, weibgu, chart, yuhyung, jinchal, ymd, gubun).Rows.Count > 0, "1", "0")
        End Function

        ''' <summary>
        ''' Sets the day's support-department request (gd09, hgd09 for 한방) of gubun received (gd_chk 1) when all of its
        ''' dispensing rows are received, else not; a request without live rows is left as it is.
        ''' </summary>
        Public Sub GdChkUpdate(gubun As String, saup As String, chart As String, weibgu As String, yuhyung As String, jinchal As String, ymd As String, hanbang As Boolean, withJinchal As Boolean)
            Dim ch = If(hanbang, "hch", "ch") & Left(ymd, 6), gd = If(hanbang, "hgd09", "gd09")
            If Not OrderTableExists("", ch) OrElse Not OrderTableExists("", gd) Then Exit Sub
            Dim t = OrderSeekTable("", $"SELECT COUNT(*) AS n, SUM(ch_chk = '1') AS k FROM {ch} WHERE ch_saup = @p0 AND ch_weibgu = @p1 AND ch_chart = @p2 AND ch_yuhyung = @p3 AND ch_ymd = @p4 AND ch_gubun = @p5 AND ch_dc <> '1'" &
                                   If(withJinchal, " AND ch_jinchal = @p6", ""), saup, weibgu, chart, yuhyung, ymd, gubun, jinchal)
            Dim n = Val(t.Rows(0)("n") & "")
            If n = 0 Then Exit Sub
            OrderExec("", $"UPDATE {gd} SET gd_chk = @p7 WHERE gd_saup = @p0 AND gd_weibgu = @p1 AND gd_chart = @p2 AND gd_yuhyung = @p3 AND gd_ymd = @p4 AND gd_gubun = @p5 AND gd_dc <> '1'" &
                      If(withJinchal, " AND gd_jinchal = @p6", ""), saup, weibgu, chart, yuhyung, ymd, gubun, jinchal, If(Val(t.Rows(0)("k") & "") = n, "1", "0"))
        End Sub

        ''' <summary>The food/drug check row (fd) of an order line: by the visit and order, else by chart, day, code and line; 0 when none.</summary>
        Public Function fdAutoSeek(saup As String, ymd As String, chart As String, ysCode As String, dup As Integer, jrAuto As Double, jyAuto As Double) As Double
            Dim t = OrderSeekTable("", "SELECT fd_auto FROM fd WHERE fd_saup = @p0 AND fd_ymd = @p1 AND fd_chart = @p2 AND fd_yscode = @p3 AND ((fd_jrauto = @p5 AND fd_jyauto = @p6) OR fd_dup = @p4) ORDER BY fd_auto DESC LIMIT 1",
                                   saup, ymd, chart, ysCode, dup, jrAuto, jyAuto)
            Return If(t.Rows.Count = 0, 0, Val(t.Rows(0)(0) & ""))
        End Function

        ''' <summary>Refreshes the calendar text of the visit day (jr_caltext of the month's jr table): the names of its live orders.</summary>
        Public Sub CalTextUpdate(dbName As String, hanbang As Boolean, jr As jrRecord, calDate As String, tableJR As String, tableJY As String)
            Dim m = Left(calDate, 6), jrT = Left(tableJR, tableJR.Length - 6) & m, jyT = Left(tableJY, tableJY.Length - 6) & m
            Dim db = dbName & jr.Saup
            If Not OrderTableExists(db, jrT) OrElse Not OrderTableExists(db, jyT) Then Exit Sub
            OrderExec(db, $"UPDATE {jrT} SET jr_caltext = (SELECT IFNULL(GROUP_CONCAT(jy_myung ORDER BY jy_dup SEPARATOR ','), '') FROM {jyT} WHERE jy_jrauto = jr_auto AND jy_dc <> '1') " &
                      "WHERE jr_saup = @p0 AND jr_weibgu = @p1 AND jr_chart = @p2 AND jr_yuhyung = @p3 AND jr_ymd = @p4", jr.Saup, jr.Weibgu, jr.Chart, jr.Yuhyung, calDate)
        End Sub

        ''' <summary>Withdraws the day's dispensing rows (ch/hch + yyyyMM) not yet received when the day's orders are deleted.</summary>
        Public Sub deletePhamacyUpdateFromDate(hanbang As Boolean, saup As String, weibgu As String, chart As String, yuhyung As String, jinchal As String, ymd As String,
                                               dbName As String, jyTable As String, chTable As String, userId As String)
            If Not OrderTableExists("", chTable) Then Exit Sub
            OrderExec("", $"UPDATE {chTable} SET ch_dc = '1' WHERE ch_saup = @p0 AND ch_weibgu = @p1 AND ch_chart = @p2 AND ch_yuhyung = @p3 AND ch_ymd = @p4 AND ch_chk <> '1' AND ch_dc <> '1'",
                      saup, weibgu, chart, yuhyung, ymd)
        End Sub

        ''' <summary>
        ''' Cancels at the DUR review server the prescriptions of the visit sent to it. No DUR server is reachable here
        ''' (durClient is Nothing): nothing was sent to it, so there is nothing to cancel.
        ''' </summary>
        Public Function HIRADUR2Cancel(durClient As Object, user As Object, saup As String, weibgu As String, chart As String, yuhyung As String, jinchal As String,
                                       fromValue As Object, toValue As Object, isHira2 As Boolean, query As String, ByRef retMsg As String, ByRef ableMsg As String) As Boolean
            retMsg = "" : ableMsg = ""
            If durClient Is Nothing Then Return True
            retMsg = "DUR 서버에 연결할 수 없어 처방 취소를 전송하지 못했습니다."
            Return False
        End Function

        ''' <summary>The installed printer whose name holds name (the default printer when none does and useDefault).</summary>
        Public Function GetPrintName(name As String, useDefault As Boolean) As String
            For Each p As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                If name <> "" AndAlso p.IndexOf(name, StringComparison.OrdinalIgnoreCase) >= 0 Then Return p
            Next
            Return If(useDefault, New System.Drawing.Printing.PrinterSettings().PrinterName, name)
        End Function

        ''' <summary>Prints the lines as they are (one text line each) on the printer.</summary>
        Public Sub DirectPrint(printer As String, lines As List(Of String))
            Dim i = 0
            Using doc As New System.Drawing.Printing.PrintDocument(), f As New System.Drawing.Font("굴림체", 9)
                If printer <> "" Then doc.PrinterSettings.PrinterName = printer
                If Not doc.PrinterSettings.IsValid Then Exit Sub
                AddHandler doc.PrintPage, Sub(s, e)
                                              Dim y = e.MarginBounds.Top
                                              While i < lines.Count AndAlso y < e.MarginBounds.Bottom
                                                  e.Graphics.DrawString(lines(i).Replace(Chr(27), ""), f, Drawing.Brushes.Black, e.MarginBounds.Left, y)
                                                  y += f.Height : i += 1
                                              End While
                                              e.HasMorePages = i < lines.Count
                                          End Sub
                doc.Print()
            End Using
        End Sub
    End Module

    ''' <summary>How a model stands against the database.</summary>
    Public Enum DataState
        Unchanged = 0
        Added = 1
        Modified = 2
        Deleted = 3
    End Enum

    Public Class ChunalistRepository
        ''' <summary>True when a chuna order of the visit day has been submitted (cl_status 1).</summary>
        Public Shared Function IsSubmitOnDay(saup As String, weibgu As String, chart As String, yuhyung As String, jinchal As String, ymd As String) As Boolean
            Return modCommon.DpQuery(Of Integer)(modCommon.DbConnection, "SELECT 1 FROM chunalist WHERE cl_saup = @saup AND cl_weibgu = @weibgu AND cl_chart = @chart AND cl_yuhyung = @yuhyung AND cl_ymd = @ymd AND cl_status = '1' AND cl_dc <> '1'",
                                             New With {saup, weibgu, chart, yuhyung, ymd}, modCommon.WSREC.DBDir).Any()
        End Function
    End Class

    ''' <summary>The pilot herbal prescriptions' code list (herbspres): names and disease groups.</summary>
    Public Class HerbsPresRepository
        Private Shared Function Field(col As String, code As String, ymd As String) As String
            Return If(modCommon.DpQuery(Of String)(modCommon.DbConnection, $"SELECT {col} FROM herbspres WHERE hp_code = @code AND hp_ymd <= @ymd ORDER BY hp_ymd DESC LIMIT 1",
                                                 New With {code, ymd}, modCommon.WSREC.DBDir).FirstOrDefault(), "")
        End Function
        Public Shared Function GetName(code As String, ymd As String) As String
            Return Trim(Field("hp_myung", code, ymd))
        End Function
        ''' <summary>The disease group the prescription is for.</summary>
        Public Shared Function GetDisease(code As String, ymd As String) As String
            Return Trim(Field("hp_disease", code, ymd))
        End Function
    End Class

    Public Module ConvertHerbsUtils
        ''' <summary>The diagnosis kind a disease group needs ("1" main, "2" second; baselist 첩약질병군 bl_etc1) and its diagnosis codes (bl_myung, comma separated).</summary>
        Public Function DiseaseToSkCodes(disease As String) As Tuple(Of String, List(Of String))
            Dim t = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT bl_etc1, bl_myung FROM baselist WHERE bl_gubun = '첩약질병군' AND bl_code = '{MySqlHelper.EscapeString(disease & "")}'", modCommon.WSREC.DBDir)
            If t.Rows.Count = 0 Then Return Tuple.Create("", New List(Of String))
            Return Tuple.Create(Trim(t.Rows(0)(0) & ""), Split(t.Rows(0)(1) & "", ",").Select(Function(s) Trim(s)).Where(Function(s) s <> "").ToList())
        End Function
    End Module

    ''' <summary>The lines (herbsrxl) of a pilot herbal prescription.</summary>
    Public Class HerbsRxlRepository
        ''' <summary>Writes the lines anew for rx rxAuto (each line's columns as read).</summary>
        Public Shared Sub Save(rxAuto As Long, rxls As Object, userId As String)
            modCommon.DpExecute(modCommon.DbConnection, "DELETE FROM herbsrxl WHERE hrxl_rxauto = @rxAuto", New With {rxAuto}, modCommon.WSREC.DBDir)
            If rxls Is Nothing Then Exit Sub
            For Each l In CType(rxls, IEnumerable)
                Dim d = TryCast(l, IDictionary(Of String, Object))
                If d Is Nothing Then Continue For
                Dim cols = d.Keys.Where(Function(k) k <> "hrxl_auto" AndAlso k <> "hrxl_rxauto").ToList()
                Dim sql = $"INSERT INTO herbsrxl (hrxl_rxauto{String.Concat(cols.Select(Function(k) ", " & k))}) VALUES (@p0{String.Concat(cols.Select(Function(k, i) ", @p" & (i + 1)))})"
                Dim args As New List(Of Object) From {rxAuto}
                args.AddRange(cols.Select(Function(k) d(k)))
                modCommon.OrderExec("", sql, args.ToArray())
            Next
        End Sub
    End Class

    Public Class DrugJojeListRepository
        ''' <summary>True when the visit day's dispensing has been reported to the narcotics system (drugjojelist dj_bogo 1).</summary>
        Public Shared Function IsOneDayBogoExists(saup As String, chart As String, ymd As String, weibgu As String, yuhyung As String, jinchal As String) As Boolean
            Return modCommon.DpQuery(Of Integer)(modCommon.DbConnection, "SELECT 1 FROM drugjojelist WHERE dj_saup = @saup AND dj_chart = @chart AND dj_ymd = @ymd AND dj_weibgu = @weibgu AND dj_yuhyung = @yuhyung AND dj_bogo = '1' AND dj_dc <> '1'",
                                             New With {saup, chart, ymd, weibgu, yuhyung}, modCommon.WSREC.DBDir).Any()
        End Function
    End Class

    Public Class BloodoutRepository
        ''' <summary>Withdraws the blood releases (bloodout) of a lab key.</summary>
        Public Shared Sub Delete(key As String)
            modCommon.DpExecute(modCommon.DbConnection, "UPDATE bloodout SET bo_dc = '1' WHERE bo_key LIKE @k AND bo_dc <> '1'", New With {.k = key & "%"}, modCommon.WSREC.DBDir)
        End Sub
    End Class

    Public Class MdModel
        Inherits ModelBase
        Public Property auto As Double
    End Class

    Public Class MdData
        ''' <summary>The first medication-time row (md, hmd for 한방) matching where (text after WHERE 1=1); an empty model when none.</summary>
        Public Shared Function GetModel(fields As String, where As String, hanbang As Boolean) As MdModel
            Dim dt = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT {fields} FROM {If(hanbang, "h", "")}md WHERE 1=1 {where} LIMIT 1", modCommon.WSREC.DBDir)
            Return If(dt.Rows.Count = 0, New MdModel, BrData.ModelOf(Of MdModel)(dt.Rows(0)))
        End Function
    End Class

    Public Module CsXML
        ''' <summary>The data set written as XML text.</summary>
        Public Function DataSetToXmlString(ds As DataSet, mode As XmlWriteMode) As String
            Using w As New IO.StringWriter()
                ds.WriteXml(w, mode)
                Return w.ToString()
            End Using
        End Function
    End Module

    Namespace JrDataServiceDomain
        Public Module Methods
            ''' <summary>Deletes the day's inpatient payment detail rows (sd) of the visit.</summary>
            Public Sub sdDelete(saup As String, weibgu As String, chart As String, yuhyung As String, jinchal As String, ymd As String)
                modCommon.DpExecute(modCommon.DbConnection, "DELETE FROM sd WHERE sd_saup = @saup AND sd_weibgu = @weibgu AND sd_chart = @chart AND sd_yuhyung = @yuhyung AND sd_ymd = @ymd",
                                    New With {saup, weibgu, chart, yuhyung, ymd}, modCommon.WSREC.DBDir)
            End Sub
            ''' <summary>Deletes the payments (sn + yyyy) of the visit days fymd..tymd.</summary>
            Public Sub snDelete(saup As String, weibgu As String, chart As String, yuhyung As String, jinchal As String, fymd As String, tymd As String)
                Dim tbl = "sn" & Left(fymd, 4)
                If Not modCommon.DpQuery(Of Integer)(modCommon.DbConnection, "SELECT 1 FROM information_schema.tables WHERE table_schema = @db AND table_name = @tbl", New With {.db = modCommon.WSREC.DBDir, tbl}, modCommon.WSREC.DBDir).Any() Then Exit Sub
                modCommon.DpExecute(modCommon.DbConnection, $"DELETE FROM {tbl} WHERE sn_saup = @saup AND sn_weibgu = @weibgu AND sn_chart = @chart AND sn_yuhyung = @yuhyung AND sn_jinchal = @jinchal AND sn_ymd BETWEEN @fymd AND @tymd",
                                    New With {saup, weibgu, chart, yuhyung, jinchal, fymd, tymd}, modCommon.WSREC.DBDir)
            End Sub
        End Module
    End Namespace
End Namespace

Namespace cspModCommon
    Public Module OrderListExtensions
        ''' <summary>The changed orders listed one a line (day, code and name, content), for a tip.</summary>
        <System.Runtime.CompilerServices.Extension>
        Public Function getChangedOrderString(list As List(Of jyRecord.OrderlistRecord)) As String
            Return String.Join(vbCrLf, list.Select(Function(o) Trim($"{o.Ymd} {o.Code} {o.Myung} {o.Neyong}")))
        End Function
    End Module

    Partial Public Module modCommon
        ''' <summary>The prescription settings of the site (baselist PRN).</summary>
        Public Class Global_Prescription_Settings
            ''' <summary>The days a PRN order runs (bl_etc1 of baselist PRN / 2).</summary>
            Public Shared ReadOnly Property PRNendDate As Integer
                Get
                    Dim t = OrderSeekTable("", "SELECT bl_etc1 FROM baselist WHERE bl_gubun = 'PRN' AND bl_code = '2'")
                    Return If(t.Rows.Count = 0, 0, CInt(Val(t.Rows(0)(0) & "")))
                End Get
            End Property
        End Class
    End Module
End Namespace
