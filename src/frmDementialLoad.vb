''' <summary>
''' Embeds a frmDementia in pnlBody and hands it this form through Public_Main. On load it shows the
''' patient's name, chart, sex and age from JR, then calls the child's BaseLoad.
''' </summary>
Public Class frmDementialLoad

    Public JR As cspCalculateStructure.clsCalculateStructure.jrRecord
    Public IT As cspCalculateStructure.clsCalculateStructure.ittRecord
    Public mUsrR As cspVarSetup.clsVarSetup.userRecord

    Private frmDementia As frmDementia

    Public Sub New()

        ' 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        Me.frmDementia = New frmDementia With {
            .Dock = DockStyle.Fill
        }
        Me.pnlBody.Controls.Add(Me.frmDementia)
        ' Gives the embedded form a reference back to this host.
        Me.frmDementia.Public_Main = Me
    End Sub

    Private Sub frmDementialLoad_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' JR is read here rather than in New, so the caller can assign it after construction and
        ' before showing the form.
        lblInfo.Text = "이름: " & JR.Suname & "(" & JR.Chart & ")   성/나이: " & JR.Sex & "/" & CStr(JR.Age)

        Me.frmDementia.BaseLoad()
    End Sub
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
