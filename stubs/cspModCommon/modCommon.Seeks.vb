' Stand-in for the maker's cspModCommon.modCommon module (third part): the name look-ups over the code
' tables (kt, doctor), the client and site settings (rows of the
' baselist table), the site and doctor combo fillers, SuperGrid column set-up and saved window layouts.
Imports Dapper
Imports MySql.Data.MySqlClient

Namespace cspModCommon
    Partial Public Module modCommon
        ''' <summary>One value of the shared database (the first column of the first row; "" when none).</summary>
        Private Function SeekScalar(sql As String, param As Object) As String
            If DbConnection Is Nothing Then Return ""
            Using c = Open(DbConnection, WSREC.DBDir)
                Return Trim(ReadString(c.ExecuteScalar(sql, param)))
            End Using
        End Function

        ''' <summary>bl_myung of the baselist row of group/code ("" when none).</summary>
        Friend Function BaseListValue(group As String, code As String) As String
            Return SeekScalar("SELECT bl_myung FROM baselist WHERE bl_gubun = @g AND bl_code = @c LIMIT 1", New With {.g = group, .c = code})
        End Function



        ''' <summary>The name of the doctor/room jinchal in office on ymd.</summary>
        Public Function jinchalMyungSeek(jinchal As Object, Optional ymd As Object = "", Optional db As String = "") As String
            Dim j = Trim(ReadString(jinchal))
            If j = "" OrElse DbConnection Is Nothing Then Return ""
            Return Trim(DoctorData.GetModel("doctor_code, doctor_myung, doctor_ymd", DoctorData.GetWhereSql_InDoctor(Trim(ReadString(ymd)), j)).myung)
        End Function


        ''' <summary>kt_myung of the kt code (group two digits + item two digits).</summary>
        Public Function ktMyungSeek(code As Object) As String
            Return SeekScalar("SELECT kt_myung FROM kt WHERE kt_code = @code LIMIT 1", New With {.code = Trim(ReadString(code))})
        End Function

        ''' <summary>The name of a 초재진 code: the baselist row of group 초재진.</summary>
        Public Function chojaeNameSeek(weibgu As Object, chojae As Object, Optional ymd As Object = "") As String
            Return BaseListValue("초재진", Trim(ReadString(chojae)))
        End Function

        ''' <summary>A client setting: the baselist row bl_gubun = "client" + group, bl_code = number.</summary>
        Public Function clientSetupRead(group As String, number As String) As String
            Return BaseListValue("client" & group, number)
        End Function

        ''' <summary>True when the site's orders are kept apart by doctor (baselist group UseJinchal, code = site: "1"/"Y").</summary>
        Public Function UseJinchal(saup As Object) As Boolean
            Dim v = BaseListValue("UseJinchal", Trim(ReadString(saup))).ToUpper()
            Return v = "1" OrElse v = "Y" OrElse v = "TRUE"
        End Function

        ''' <summary>Checks the doctor jinchal in office on ymd: gives back its licence kind and number, and returns
        ''' "1" + site (2) + department (2); "" when no such doctor.</summary>
        Public Function JinchalCheck2(jinchal As Object, ymd As Object, Optional ByRef licenceKind As String = "", Optional ByRef licenceNo As String = "",
                                      Optional ByRef doctorName As String = "", Optional ByRef kwamok As String = "") As String
            If DbConnection Is Nothing Then Return ""
            Dim dt = My_SELECT(DbConnection, "SELECT doctor_saup, doctor_kwamok, doctor_kind, doctor_meonheo, doctor_name FROM doctor WHERE 1=1 " &
                               DoctorData.GetWhereSql_InDoctor(Trim(ReadString(ymd)), Trim(ReadString(jinchal))), WSREC.DBDir)
            If dt.Rows.Count = 0 Then Return ""
            With dt.Rows(0)
                licenceKind = Trim(ReadString(!doctor_kind))
                licenceNo = Trim(ReadString(!doctor_meonheo))
                doctorName = Trim(ReadString(!doctor_name))
                kwamok = Trim(ReadString(!doctor_kwamok))
                Return "1" & Right("00" & Trim(ReadString(!doctor_saup)), 2) & Right("00" & kwamok, 2)
            End With
        End Function


        ''' <summary>The sites (two-digit 사업장 numbers) that have doctors, 한방 ones (kSetup11 = "Y") or the others.</summary>
        Public Function GetSaups(hanbang As Boolean) As List(Of String)
            If DbConnection Is Nothing Then Return New List(Of String)
            Return My_SELECT(DbConnection, "SELECT DISTINCT doctor_saup FROM doctor WHERE doctor_saup <> '' ORDER BY doctor_saup", WSREC.DBDir).Rows.Cast(Of DataRow) _
                .Select(Function(r) Right("00" & Trim(ReadString(r(0))), 2)) _
                .Where(Function(s) (Trim(PatientSetupRecords(CInt(Val(s)) Mod PatientSetupRecords.Length).kSetup11) = "Y") = hanbang).Distinct().ToList()
        End Function

        ''' <summary>Fills a combo with the wards (the first three characters of the ward codes in bsh; csCombo column 0 = ward).</summary>
        Public Sub ComboSet_Ward(combo As ComboBox, Optional addAll As Boolean = False)
            combo.Items.Clear()
            If addAll Then csCombo.ItemsAdd(combo, "전체", "")
            If DbConnection Is Nothing Then Return
            For Each r As DataRow In My_SELECT(DbConnection, "SELECT DISTINCT LEFT(bsh_bscode, 3) w FROM bsh WHERE IFNULL(bsh_bscode, '') <> '' ORDER BY w", WSREC.DBDir).Rows
                csCombo.ItemsAdd(combo, Trim(ReadString(r("w"))), Trim(ReadString(r("w"))))
            Next
        End Sub

        ''' <summary>Fills a combo with the doctors in office on ymd ("code name"; csCombo column 0 = code).</summary>
        Public Sub ComboSet_Doctor(combo As ComboBox, ymd As String, Optional addAll As Boolean = False, Optional clear As Boolean = True, Optional hanbangOnly As Boolean = False)
            If clear Then combo.Items.Clear()
            If addAll Then csCombo.ItemsAdd(combo, "전체", "")
            If DbConnection Is Nothing Then Return
            Dim y = MySqlHelper.EscapeString(If(ymd, ""))
            Dim sql = "SELECT doctor_code, doctor_myung, doctor_saup FROM doctor " &
                      $"WHERE doctor_ymd <= '{y}' AND (doctor_jungji = '' OR doctor_jungji IS NULL OR doctor_jungji >= '{y}') ORDER BY doctor_code, doctor_ymd DESC"
            Dim seen As New HashSet(Of String)
            For Each r As DataRow In My_SELECT(DbConnection, sql, WSREC.DBDir).Rows
                Dim code = Trim(ReadString(r("doctor_code")))
                If Not seen.Add(code) Then Continue For
                If hanbangOnly AndAlso Trim(PatientSetupRecords(CInt(Val(ReadString(r("doctor_saup")))) Mod PatientSetupRecords.Length).kSetup11) <> "Y" Then Continue For
                csCombo.ItemsAdd(combo, code & " " & Trim(ReadString(r("doctor_myung"))), code)
            Next
        End Sub

        ''' <summary>Binds a combo to the sites: shows "number name", SelectedValue is the two-digit site number.</summary>
        Public Sub ComboSaupSet(combo As ComboBox)
            Dim dt As New DataTable
            dt.Columns.Add("Text") : dt.Columns.Add("Value")
            For Each s In GetSaups(False).Concat(GetSaups(True)).Distinct().OrderBy(Function(x) x)
                dt.Rows.Add(s & " " & Trim(PatientSetupRecords(CInt(Val(s)) Mod PatientSetupRecords.Length).SangHo), s)
            Next
            combo.DisplayMember = "Text"
            combo.ValueMember = "Value"
            combo.DataSource = dt
        End Sub

        ''' <summary>Sets up column index of a SuperGrid panel: header, width, alignment, editor kind
        ''' ("0" label, "1" combo, "2" check box, "3" radial menu, "4" progress bar, "5" rating, "6" image) and read-only.</summary>
        Public Sub SetGrid(panel As DevComponents.DotNetBar.SuperGrid.GridPanel, index As Integer, width As Integer, header As String,
                           alignment As DevComponents.DotNetBar.SuperGrid.Style.Alignment, editorKind As String, format As String, [readOnly] As Boolean)
            Dim col = panel.Columns(index)
            col.HeaderText = header
            col.Name = header
            col.Width = width
            col.CellStyles.Default.Alignment = alignment
            col.ReadOnly = [readOnly]
            Dim editors = {GetType(DevComponents.DotNetBar.SuperGrid.GridLabelXEditControl), GetType(DevComponents.DotNetBar.SuperGrid.GridComboBoxExEditControl),
                           GetType(DevComponents.DotNetBar.SuperGrid.GridCheckBoxXEditControl), GetType(DevComponents.DotNetBar.SuperGrid.GridRadialMenuEditControl),
                           GetType(DevComponents.DotNetBar.SuperGrid.GridProgressBarXEditControl), GetType(DevComponents.DotNetBar.SuperGrid.GridRatingStarEditControl),
                           GetType(DevComponents.DotNetBar.SuperGrid.GridImageEditControl)}
            Dim k = If(editorKind <> "" AndAlso IsNumeric(editorKind), CInt(editorKind), -1)
            If k >= 0 AndAlso k < editors.Length Then col.EditorType = editors(k)
        End Sub

        ''' <summary>Saves a window's place and size under key for this computer (baselist group Layout, bl_etc1 = computer).</summary>
        Public Sub SaveLayout(f As Form, key As String)
            If DbConnection Is Nothing Then Return
            Dim b = If(f.WindowState = FormWindowState.Normal, f.Bounds, f.RestoreBounds)
            Using c = Open(DbConnection, WSREC.DBDir)
                c.Execute("DELETE FROM baselist WHERE bl_gubun = 'Layout' AND bl_code = @key AND bl_etc1 = @com", New With {.key = key, .com = COMNAME})
                c.Execute("INSERT INTO baselist (bl_gubun, bl_code, bl_myung, bl_etc1) VALUES ('Layout', @key, @v, @com)",
                          New With {.key = key, .v = $"{b.X},{b.Y},{b.Width},{b.Height}", .com = COMNAME})
            End Using
        End Sub

        ''' <summary>Puts a window back where SaveLayout left it (nothing when none was saved).</summary>
        Public Sub LoadLayout(f As Form, key As String)
            If DbConnection Is Nothing Then Return
            Dim v = SeekScalar("SELECT bl_myung FROM baselist WHERE bl_gubun = 'Layout' AND bl_code = @key AND bl_etc1 = @com LIMIT 1", New With {.key = key, .com = COMNAME})
            Dim p = v.Split(","c)
            If p.Length <> 4 OrElse Not p.All(Function(x) IsNumeric(x)) Then Return
            f.StartPosition = FormStartPosition.Manual
            f.Bounds = New Rectangle(CInt(p(0)), CInt(p(1)), CInt(p(2)), CInt(p(3)))
        End Sub

        ''' <summary>Writes the size of each named control under owner into sizes ("name|width|height" a line).</summary>
        Public Sub ControlsSize_MakeCollection(owner As Control, ByRef sizes As Specialized.StringCollection)
            If sizes Is Nothing Then sizes = New Specialized.StringCollection
            sizes.Clear()
            Dim list = sizes
            Dim walk As Action(Of Control) = Sub(p)
                                                 For Each c As Control In p.Controls
                                                     If c.Name <> "" Then list.Add($"{c.Name}|{c.Width}|{c.Height}")
                                                     walk(c)
                                                 Next
                                             End Sub
            walk(owner)
        End Sub

        ''' <summary>Gives the named controls under owner the sizes ControlsSize_MakeCollection wrote (nothing when none).</summary>
        Public Sub ControlsSize_Load(owner As Control, sizes As Specialized.StringCollection)
            If sizes Is Nothing Then Return
            For Each line In sizes
                Dim p = If(line, "").Split("|"c)
                If p.Length <> 3 OrElse Not IsNumeric(p(1)) OrElse Not IsNumeric(p(2)) Then Continue For
                Dim found = owner.Controls.Find(p(0), True)
                If found.Length = 0 OrElse found(0).Dock = DockStyle.Fill Then Continue For
                found(0).Size = New Size(CInt(p(1)), CInt(p(2)))
            Next
        End Sub

        ''' <summary>Runs a query whose rows hold four objects one after another; splitOn names the first column of
        ''' the second, third and fourth; map joins them into one result.</summary>
        Public Function DpQuery(Of T1, T2, T3, T4, TResult)(conn As MySqlConnection, sql As String, map As Func(Of T1, T2, T3, T4, TResult),
                                                           Optional param As Object = Nothing, Optional db As String = "", Optional splitOn As String = "Id") As IEnumerable(Of TResult)
            Using c = Open(conn, db)
                Return c.Query(Of T1, T2, T3, T4, TResult)(sql, map, param, splitOn:=splitOn).ToList()
            End Using
        End Function
    End Module
End Namespace
