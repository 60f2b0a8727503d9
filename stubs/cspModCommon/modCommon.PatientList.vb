' Stand-in for the maker's cspModCommon.modCommon module (patient-list part): the doctor-room check, the ward
' stations (bsbase rows of index "2": a station's room-code prefixes), server settings (baselist group "server" +
' group), colours kept as text, day counts, and the calls out to the booking services and the access-control
' system, which are not reached from here.
Imports MySql.Data.MySqlClient
Namespace cspModCommon
    Partial Public Module modCommon
        ''' <summary>"Y" + site (2) + department (2) for the doctor room in office on ymd; "N" + the message when none.</summary>
        Public Function JinchalCheck(jinchal As Object, ymd As Object) As String
            Dim r = JinchalCheck2(jinchal, ymd)
            If r = "" Then Return "N" & $"진료실({Trim(ReadString(jinchal))}) 정보가 없습니다."
            Return "Y" & Mid(r, 2)
        End Function

        ''' <summary>The room-code prefixes of the station, quoted and comma separated for IN ( ... ) ("" when none).</summary>
        Public Function stationSeek(station As Object) As String
            If DbConnection Is Nothing Then Return ""
            Dim dt = My_SELECT(DbConnection, $"SELECT DISTINCT bsb_bscode FROM bsbase WHERE bsb_index = '2' AND bsb_station = '{MySqlHelper.EscapeString(Trim(ReadString(station)))}'", WSREC.DBDir)
            Return String.Join(",", dt.Rows.Cast(Of DataRow).Select(Function(r) $"'{MySqlHelper.EscapeString(Trim(r(0) & ""))}'"))
        End Function

        ''' <summary>The station whose room codes start with the prefix ("" when none).</summary>
        Public Function bsStationSeek(prefix As Object) As String
            Return SeekScalar("SELECT bsb_station FROM bsbase WHERE bsb_index = '2' AND bsb_bscode = @p LIMIT 1", New With {.p = Trim(ReadString(prefix))})
        End Function

        ''' <summary>A server setting: the baselist row bl_gubun = "server" + group, bl_code = number.</summary>
        Public Function ServerSetupRead(group As String, number As String) As String
            Return BaseListValue("server" & group, number)
        End Function

        ''' <summary>A colour kept as the text of its ARGB number (Color.Empty when none).</summary>
        Public Function ColorFromArgb_Str(text As String) As Color
            Dim argb As Integer
            If Integer.TryParse(Trim(text), argb) Then Return Color.FromArgb(argb)
            Return Color.Empty
        End Function

        ''' <summary>Days from startYmd to ymd (yyyyMMdd both).</summary>
        Public Function GetDaysBySpecificDate(startYmd As String, ymd As String) As Integer
            Return CInt((getDate(ymd, Date.Today).Date - getDate(startYmd, Date.Today).Date).TotalDays)
        End Function

        ''' <summary>Sends a visitor or guardian barcode to the access-control system (not reached here).</summary>
        Public Sub CAPSInterface(barcode As String, name As String, endYmd As String, bsCode As String)
        End Sub

        ''' <summary>The booking services' calls (the plug-in object the host holds; nothing is sent without one).</summary>
        Public Sub Goodoc_Cancel(chart As String, jinchal As String, idx As String, db As String, no As String, plugin As Object)
            If plugin IsNot Nothing Then plugin.Cancel(chart, jinchal, idx, db, no)
        End Sub
        Public Sub Goodoc_CancelConfirm(chart As String, jinchal As String, plugin As Object)
            If plugin IsNot Nothing Then plugin.CancelConfirm(chart, jinchal)
        End Sub
        Public Sub Goodoc_Setting(kind As String, chart As String, jinchal As String, no As String, idx As String, plugin As Object, db As String)
            If plugin IsNot Nothing Then plugin.Setting(kind, chart, jinchal, no, idx, db)
        End Sub
        ''' <summary>Tells the booking service the visit is done; False when no service answers.</summary>
        Public Function Ddocdoc_JinComplete(no As String, kind As String, chart As String, ymd As String, ByRef yunbong As Boolean) As Boolean
            Return False
        End Function
    End Module
End Namespace
