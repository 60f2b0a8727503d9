Imports cspModCommon

''' <summary>What the code search and picker screens read from the main window; they open in the doctor-room program (PGNAME 진료실), whose favourite and colour menus they offer.</summary>
Partial Public Class MainForm
    ''' <summary>The doctor room chosen in the host (the visit's, else the user's), as its combo gives it.</summary>
    Public ReadOnly com_Jinchal As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Dock = DockStyle.Top}
    ''' <summary>The date the screens work on (the visit's date).</summary>
    Public ReadOnly Property Schedule As Date
        Get
            Return If(Date.TryParseExact(JR.Ymd & "", "yyyyMMdd", Nothing, Globalization.DateTimeStyles.None, Nothing), Date.ParseExact(JR.Ymd, "yyyyMMdd", Nothing), Today)
        End Get
    End Property
    ''' <summary>진료 mode: the visit's own doctor room is the one the order screens use.</summary>
    Public JINSU As Boolean = True
    Public SETUP111 As String = ""
    Public durClient As Object

    ''' <summary>The diagnosis search control as the host sets it up: Public_Main, Environment_Setting, then CodeSearch fills the chapter tree.</summary>
    Public Function SkCodeSearch() As Control
        PGNAME = "진료실"
        Dim c As New ComPublic.CodeSearch.UserSkCodeSearch With {.Public_Main = Me}
        c.Environment_Setting()
        c.CodeSearch()
        Return c
    End Function

    ''' <summary>The order-code search as the host opens it: Public_Main, Environment_Setting with the tab (1 분류, 2 상병, 3 묶음), then CodeSearch.</summary>
    Public Function CodeSearch(gubun As String) As Form
        PGNAME = "진료실"
        Dim f As New ComPublic.frmCodeSearch With {.Public_Main = Me}
        f.Environment_Setting(gubun)
        f.CodeSearch()
        Return f
    End Function

    ''' <summary>A drug/fee code browser as the host shows it in its tab: the visit's settings, shown, then Tab_Click starts the search.</summary>
    Public Function YsBrowser(f As Form) As Form
        PGNAME = "진료실"
        Dim b = TryCast(f, ComPublic.frmYscodes)
        If b IsNot Nothing Then
            b.Hanbang = (Hanbang = "1") : b.Weibgu = Weibgu : b.Jinchal = JinchalX : b.Ymd = JR.Ymd : b.PGName = PGNAME : b.Saup = JR.Saup : b.mUsrR = mUsrR
        End If
        CObj(f).Public_Main = Me
        f.Show(Me)
        CObj(f).Tab_Click()
        Return f
    End Function

    ''' <summary>The symptom picker as the host shows it: Public_Main, shown (Load sets it up), then ccLoad fills the tree and list.</summary>
    Public Function Symptom() As Form
        PGNAME = "진료실"
        Dim f As New ComPublic.frmSymptom With {.Public_Main = Me}
        f.Show(Me)
        f.ccLoad()
        Return f
    End Function

    ''' <summary>The nursing phrase picker as the ward host shows it: Public_Main, shown, then nurseSoLoad lists the phrases.</summary>
    Public Function NurseCode() As Form
        Dim f As New ComPublic.frmNurseCode With {.Public_Main = Me}
        f.Show(Me)
        f.nurseSoLoad()
        Return f
    End Function

    Private Sub RoomCombo_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim jinchal = If(Trim(JR.Jinchal & "") <> "", JR.Jinchal, mUsrR.Jinchal & "")
        Dim rooms As New List(Of KeyValuePair(Of String, String))
        Using r = Query(WSREC.DBDir, "SELECT doctor_code, doctor_myung FROM doctor GROUP BY doctor_code, doctor_myung ORDER BY doctor_code")
            While r.Read()
                rooms.Add(New KeyValuePair(Of String, String)(r(0) & "", r(0) & " " & r(1)))
            End While
        End Using
        If Not rooms.Any(Function(k) k.Key = jinchal) Then rooms.Insert(0, New KeyValuePair(Of String, String)(jinchal, jinchal))
        Controls.Add(com_Jinchal)
        com_Jinchal.DisplayMember = "Value" : com_Jinchal.ValueMember = "Key"
        com_Jinchal.DataSource = rooms
        com_Jinchal.SelectedValue = jinchal
    End Sub
End Class
