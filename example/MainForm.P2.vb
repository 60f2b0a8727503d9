Imports cspModCommon

''' <summary>What the diagnosis and claim-note screens read from the host: the admission of the chart on the day (IT,
''' filled by LoadWardPatient) and the note window that the host keeps open beside the prescription (frmChamgo).</summary>
Partial Public Class MainForm
    Public frmChamgo As ComPublic.frmConsultation

    ''' <summary>Opens a screen of the diagnosis and claim-note part the way the host does.</summary>
    Public Function OpenP2(name As String) As Form
        LoadWardPatient()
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
