Imports cspModCommon
Imports cspCalculateStructure.clsCalculateStructure

''' <summary>What the diagnosis and claim-note screens read from the host: the admission of the chart on the day (It)
''' and the note window that the host keeps open beside the prescription (frmChamgo).</summary>
Partial Public Class MainForm
    Public It As ittRecord
    Public frmChamgo As ComPublic.frmConsultation

    ''' <summary>The admission of the chart covering the day, as the host fills It on choosing a patient.</summary>
    Public Sub LoadAdmission()
        It = New ittRecord : It.Initialize()
        If JR.Chart = "" Then Return
        Using r = Query(WSREC.DBDir, "SELECT * FROM it WHERE it_chart = @p0 AND it_ibymd <= @p1 AND it_dc <> '1' ORDER BY it_ibymd DESC LIMIT 1", JR.Chart, JR.Ymd)
            If r.Read() Then It.Chart = JR.Chart : It.Ibymd = r("it_ibymd") & "" : It.Teymd = r("it_teymd") & "" : It.Jinchal = r("it_jinchal") & ""
        End Using
    End Sub

    ''' <summary>Opens a screen of the diagnosis and claim-note part the way the host does.</summary>
    Public Function OpenP2(name As String) As Form
        LoadAdmission()
        Select Case name
            Case "frmConsultation"
                frmChamgo = New ComPublic.frmConsultation With {.Public_Main = Me, .CurrentUser = mUsrR, .HANBANG = Hanbang = "1",
                    .DBNAME = WSREC.JinryoDir, .JRTABLE = JRTABLE, .JCTABLE = "jc", .JITEM = "jc"}
                frmChamgo.Environment_Setting()
                Return frmChamgo
        End Select
        Return Nothing
    End Function
End Class
