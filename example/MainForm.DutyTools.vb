Imports cspModCommon

''' <summary>The duty log, input and visit tool screens, opened as the host opens them (the user's part, which they read,
''' comes with the signed-in user; JINSU is in MainForm.Pickers).</summary>
Partial Public Class MainForm
    ''' <summary>Opens a screen of the duty log and other tools the way the host does.</summary>
    Public Function OpenDutyToolsScreen(name As String) As Form
        Select Case name
            Case "frm당직일지" : Call New ComPublic.clsOnDuty().ondutyLoad(mUsrR)
            Case "frm당직인계" : Call New ComPublic.clsOnDuty().ondutytoLoad(mUsrR)
            Case "Frm당직일지리스트" : Call New ComPublic.clsOnDuty().LoadOndutyList(mUsrR)
            Case "frm당직환자구분" : Return New ComPublic.frm당직환자구분
            Case "frm마약류의료쇼핑방지등록" : Return New ComPublic.frm마약류의료쇼핑방지등록(mUsrR)
            Case "userInput"
                Dim u As New ComPublic.userInput("S")
                u.DataLoad(mUsrR, JR.Chart, JR.Ymd)
                Return Program.Docked(u)
            Case "frmInputSetting" : Return New ComPublic.frmInputSetting("S", mUsrR)
            Case "frmJinryoChart"
                Dim c As New ComPublic.frmJinryoChart With {.Public_Main = Me}
                c.Environment_Setting()
                Return c
            Case "frmJinryoImage"
                Dim i As New ComPublic.frmJinryoImage With {.Public_Main = Me}
                i.ImageLoad(JR.Ymd, True)
                Return i
            Case "frmJinryoToolTip" : Return New ComPublic.frmJinryoToolTip
            Case "frmSchedule" : Return New ComPublic.frmSchedule With {.Chart = JR.Chart}
            Case "frmSanhu" : Return New ComPublic.frmSanhu With {.Public_Main = Me}
            Case "frmSangGupByungsil" : Return New ComPublic.frmSangGupByungsil With {.Public_Main = Me}
        End Select
        Return Nothing
    End Function
End Class
