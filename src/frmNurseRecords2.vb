' Toggles between two option buttons and drives FrmNurseRecords1. Each option change resets its
' display and history. MSearch then runs its environment setup and a history query for the stored
' chart and date. SetData must run first so that mUsrR, chart and ymd are filled.
Imports System.Windows.Forms
Imports cspVarSetup
Imports cspModCommon.modCommon

Public Class frmNurseRecords2
    Private loadChk As Boolean = False
    Private mUsrR As clsVarSetup.userRecord
    Private chart As String
    Private ymd As String

    Private ReadOnly Property GetOptionIndex As Integer
        Get
            ' Gives 1 when optWe is checked. Otherwise it gives the numeric value of GanhoGubun's
            ' first character, so "3A" gives 3 and a non-digit gives 0.
            Return If(optWe.Checked, "1", Val(Strings.Left(WSREC.GanhoGubun, 1)))
        End Get
    End Property

    Private Sub frmNurseRecords2_Load(sender As Object, e As EventArgs) Handles Me.Load
        loadChk = True
    End Sub

    Private Sub opt_CheckedChanged(sender As Object, e As EventArgs) Handles optIb.CheckedChanged, optWe.CheckedChanged
        FrmNurseRecords1.SetDisplay(GetOptionIndex)
        FrmNurseRecords1.OnlyHistorySetting()
        ' Searches only for a focused button, so checks made in code don't search.
        If loadChk = True AndAlso sender.Focused = True Then MSearch()
    End Sub

    Public Sub SetData(mUsrR As clsVarSetup.userRecord, chart As String, ymd As String, weibgu As String)
        Me.mUsrR = mUsrR
        Me.chart = chart
        Me.ymd = ymd

        ' Cleared while an option is checked here, so the resulting CheckedChanged cannot search.
        loadChk = False
        If weibgu = "2" Then
            optWe.Checked = True
        Else
            optIb.Checked = True
        End If
        loadChk = True
    End Sub

    Public Sub MSearch()
        ' Uses the same "2" = optWe convention as weibgu in SetData.
        Dim mwbg As String = If(optWe.Checked, "2", "1")

        FrmNurseRecords1.Environment_Setting(True, mUsrR, 0, vbNullString, vbNullString, Nothing,
                                     vbNullString, mwbg, Me.chart, vbNullString, vbNullString, ymd,
                                     vbNullString, vbNullString, vbNullString, vbNullString, vbNullString, vbNullString, vbNullString)
        ' Index 1 takes History1; any other value takes History.
        Select Case GetOptionIndex
            Case 1 : FrmNurseRecords1.History1(ymd, False, False, False)
            Case Else : FrmNurseRecords1.History(ymd, False, False)
        End Select
    End Sub
End Class
