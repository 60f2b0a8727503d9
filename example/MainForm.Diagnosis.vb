Imports cspModCommon

''' <summary>What the diagnosis and claim-note screens read from the host: the admission of the chart on the day (IT,
''' filled by LoadWardPatient), the note window that the host keeps open beside the prescription (frmChamgo) and the
''' diagnoses of the visit that the diagnosis panel (frmSkcodes) last read (JS).</summary>
Partial Public Class MainForm
    Public frmChamgo As ComPublic.frmConsultation
    Public JS() As cspCalculateStructure.clsCalculateStructure.jsRecord

    ''' <summary>Opens a screen of the diagnosis and claim-note part the way the host does.</summary>
    Public Function OpenDiagnosisScreen(name As String) As Form
        LoadWardPatient()
        Select Case name
            Case "frmConsultation"
                frmChamgo = New ComPublic.frmConsultation With {.Public_Main = Me, .CurrentUser = mUsrR, .HANBANG = Hanbang = "1",
                    .DBNAME = WSREC.JinryoDir, .JRTABLE = JRTABLE, .JCTABLE = "jc", .JITEM = "jc"}
                frmChamgo.Environment_Setting()
                Return frmChamgo
            Case "frmSkCodes"
                ' The diagnosis panel sits in the doctor room above the order sheets, which take each code it looks up.
                Return OpenPrescriptionScreen("frmPrescriptions")
            Case "frmKichoGumsa"
                ' The diagnosis panel of the 진료실 program, kept as Public_Main.frmSkcodes and loaded with the visit's diagnoses.
                PGNAME = "진료실"
                Dim sk As New ComPublic.frmSkCodes With {.Public_Main = Me, .DBNAME = WSREC.JinryoDir, .JRTABLE = JRTABLE, .JSTABLE = "js"}
                frmSkcodes = sk
                Dim f = Docked(sk, "상병")
                AddHandler f.Shown, Sub()
                                        sk.mSearch(JR.Ymd)
                                        sk.KcRead()
                                        If name = "frmKichoGumsa" Then Call New ComPublic.frmKichoGumsa(JR, mUsrR, AddressOf sk.KcRead).Show()
                                    End Sub
                Return f
            Case "frmBatchChamgo"
                ' As clsComPublic.ShowBatchChamgo opens it: the form with its presenter for the signed-in user.
                Dim frm As New ComPublic.frmBatchChamgo
                Dim presenter As New ComPublic.BatchChamgoPresenter(frm, mUsrR)
                Return frm
        End Select
        Return Nothing
    End Function
End Class
