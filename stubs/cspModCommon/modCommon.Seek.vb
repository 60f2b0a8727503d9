' Stand-in for the maker's cspModCommon.modCommon module (look-up part): the name, age and table look-ups and the
' doctor combos that the reading and result screens call.
Imports Dapper
Imports MySql.Data.MySqlClient

Namespace cspModCommon
    Partial Public Module modCommon
        ''' <summary>Rows of a parameterised query on the shared database.</summary>
        Private Function SeekRows(sql As String, param As Object) As DataTable
            Using c As New MySqlConnection(DbConnection.ConnectionString)
                c.Open()
                c.ChangeDatabase(WSREC.DBDir)
                Dim dt As New DataTable
                dt.Load(c.ExecuteReader(sql, param))
                Return dt
            End Using
        End Function

        Private Const DoctorOnYmd As String = " ((doctor_jungji = '' AND doctor_ymd <= @ymd) OR (doctor_jungji <> '' AND doctor_ymd <= @ymd AND doctor_jungji >= @ymd)) "

        ''' <summary>The room's name, with its doctor's name, licence number and department handed back.</summary>
        Public Function jinchalMyungSeek2(jinchal As String, ymd As String, ByRef doctorName As String, ByRef myung As String,
                                          ByRef meonheo As String, ByRef kwamok As String) As String
            Dim dt = SeekRows("SELECT doctor_myung, doctor_name, doctor_meonheo, doctor_kwamok FROM doctor WHERE doctor_code = @jinchal AND " &
                              DoctorOnYmd & " ORDER BY doctor_ymd DESC LIMIT 1", New With {jinchal, ymd})
            If dt.Rows.Count = 0 Then Return ""
            With dt.Rows(0)
                myung = Trim(!doctor_myung & "") : doctorName = Trim(!doctor_name & "")
                meonheo = Trim(!doctor_meonheo & "") : kwamok = Trim(!doctor_kwamok & "")
            End With
            Return myung
        End Function

        ''' <summary>The name of a ward-base entry (bsbase) of an index: index 1 is the nursing station.</summary>
        Public Function bsBaseNameSeek(index As String, code As String) As String
            Dim dt = SeekRows("SELECT bsb_stationname FROM bsbase WHERE bsb_index = @index AND bsb_station = @code", New With {index, code})
            Return If(dt.Rows.Count = 0, "", Trim(dt.Rows(0)(0) & ""))
        End Function

        ''' <summary>The ward codes (3 characters) of a nursing station as a quoted SQL list ("'101','102'"); "" when none.</summary>
        Public Function stationSeek(station As String) As String
            Dim dt = SeekRows("SELECT DISTINCT LEFT(bsb_bscode, 3) FROM bsbase WHERE bsb_index = '2' AND bsb_station = @station", New With {station})
            Return String.Join(",", dt.Rows.Cast(Of DataRow).Select(Function(r) "'" & MySqlHelper.EscapeString(r(0) & "") & "'"))
        End Function

        ''' <summary>Fills a combo with the rooms in office on ymd ("01 name"): withAll puts "00 전체" first; keyValue binds
        ''' code (Key) and text (Value) so that SelectedValue is the code.</summary>
        Public Sub MCombox_Doctor(cmb As ComboBox, ymd As String, Optional withAll As Boolean = False,
                                   Optional hanbang As Boolean = False, Optional keyValue As Boolean = False)
            Dim dt = SeekRows("SELECT DISTINCT doctor_code, doctor_myung FROM doctor WHERE doctor_code <> '' AND doctor_kwamok " &
                              If(hanbang, ">=", "<") & " '80' AND " & DoctorOnYmd & " ORDER BY doctor_code", New With {ymd})
            Dim items As New List(Of KeyValuePair(Of String, String))
            If withAll Then items.Add(New KeyValuePair(Of String, String)("00", "00 전체"))
            For Each r As DataRow In dt.Rows
                If items.Any(Function(i) i.Key = r("doctor_code") & "") Then Continue For
                items.Add(New KeyValuePair(Of String, String)(r("doctor_code") & "", r("doctor_code") & " " & r("doctor_myung")))
            Next
            If keyValue Then
                cmb.DataSource = Nothing
                cmb.DisplayMember = "Value" : cmb.ValueMember = "Key"
                If items.Count > 0 Then cmb.DataSource = New BindingSource(items, Nothing)
            Else
                cmb.DataSource = Nothing
                cmb.Items.Clear()
                items.ForEach(Sub(i) cmb.Items.Add(i.Value))
            End If
            If cmb.Items.Count > 0 Then cmb.SelectedIndex = 0
        End Sub


        ''' <summary>Fills a combo with the business sites (사업장) of the kind (한방 or not) that have a name ("01 name"); with one site the
        ''' combo and its label are hidden.</summary>
        Public Sub MCombox_Saup(cmb As ComboBox, label As Control, Optional hanbang As Boolean = False)
            cmb.Items.Clear()
            For i = 1 To PatientSetupRecords.Length - 1
                If (Trim(PatientSetupRecords(i).kSetup11) = "Y") <> hanbang Then Continue For
                If Trim(PatientSetupRecords(i).SangHo) <> "" Then cmb.Items.Add($"{i:00} {PatientSetupRecords(i).SangHo}")
            Next
            If cmb.Items.Count = 0 Then cmb.Items.Add("01")
            cmb.SelectedIndex = 0
            cmb.Visible = cmb.Items.Count > 1
            If label IsNot Nothing Then label.Visible = cmb.Visible
        End Sub
    End Module
End Namespace
