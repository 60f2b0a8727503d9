' Handles three prescription-grid menu clicks: an AI disease suggestion built from the drug codes
' of the selected rows, and drug-information lookups for the active row of the "진료내역" or "타과오더"
' sheet. Both lookup handlers read the 항, 약구 and 전산코드 cells, skip rows whose 코드 cell is blank, and
' pass the values to the shared MediInfoLoad. MediInfoLoad decides from client settings whether
' the information comes from CspSeek or from the DUR engine.
Option Strict Off
Option Explicit On


Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread

Imports cspModCommon
Imports cspModCommon.CommonConstants
Imports cspModels
Imports cspCalculateStructure.clsCalculateStructure
Imports Newtonsoft.Json

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl
	Implements IByEntrySettingsObserver
	Implements IHCheop

    Private Async Sub 처방AI상병추천_Click(sender As Object, e As EventArgs) Handles 처방AI상병추천.Click
        ' Rows whose yCode is blank or whitespace are dropped, so an empty selection still calls
        ' the recommender with an empty list.
        Dim names = cspModComSpread.modComSpread.GetSelectionRowList(Me.PrescriptionSpread.Sheets("진료내역")).Select(Function(x) Me.GetJyByRow(x).yCode).Where(Function(x) Not String.IsNullOrWhiteSpace(x)).ToList()
        Dim res = Await _diseaseRecommander.Recommand(names, AddressOf SendDisease)
        ' Only these two results produce a toast; any other result is handled by the recommender
        ' itself or shows nothing here.
        Select Case res
            Case cspAI.Contracts.RecommandResult.NoMatching
                DevComponents.DotNetBar.ToastNotification.Show(Me.PrescriptionSpread, "이 약 정보는 아직 업데이트 전이에요. 더 많은 정보를 배우도록 노력할게요!", Nothing, 3000, DevComponents.DotNetBar.eToastGlowColor.Blue)
            Case cspAI.Contracts.RecommandResult.WindowsVerionLow
                DevComponents.DotNetBar.ToastNotification.Show(Me.PrescriptionSpread, "윈도우를 최신버전으로 업데이트하시면 이용할 수 있어요. (Windows 10 이상 권장)", Nothing, 3000, DevComponents.DotNetBar.eToastGlowColor.Red)
        End Select
    End Sub

   

    Private Async Sub 처방의약품정보조회_Click(sender As Object, e As EventArgs) Handles 처방의약품정보조회.Click
        Dim 항 As String
        Dim 약구 As String
        Dim 전산코드 As String
        With Me.PrescriptionSpread.Sheets("진료내역")
            Dim SearchedIndex As Integer = .ActiveRowIndex
            Dim SearchColumnIndex As TagStrFunc(Of String, Integer) = Function(TagStr As String) .Columns(TagStr).Index
            ' A blank 코드 cell ends the handler silently, before any lookup.
            If Trim(.Cells(SearchedIndex, SearchColumnIndex.Invoke("코드")).Value) = "" Then Return
            항 = Trim(.Cells(SearchedIndex, SearchColumnIndex.Invoke("항")).Value)
            약구 = Trim(.Cells(SearchedIndex, SearchColumnIndex.Invoke("약구")).Value)
            전산코드 = Trim(.Cells(SearchedIndex, SearchColumnIndex.Invoke("전산코드")).Value)
        End With
        ' This is an Async Sub, so an uncaught exception would reach the UI thread; a lookup
        ' failure is shown to the user instead.
        Try
            Await MediInfoLoad(Public_Main.durClient, CurrentRecord.Saup, 전산코드, 항, 약구, Hanbang)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Friend Shared Async Function MediInfoLoad(durClient As Object, Saup As String, yCode As String, hCode As String, Yakgu As String, Hanbang As Boolean) As Task
        ' Yakgu is compared as a string, so "3" and "5" pass but "10" fails, because '1' sorts
        ' before '3'.
        If Trim(yCode) <> "" And (Trim(hCode) = "03" Or Trim(hCode) = "04") And Trim(Yakgu) >= "3" Then
            Dim bSetting As String = ModCommon.clientSetupRead("0002", "84")
            ' Hanbang, setting 0002/84 beginning with "Y" in either case, or a numeric Setup111
            ' above zero selects CspSeek. Saup is converted with Val to index PatientSetupRecords.
            If Hanbang = True Or (UCase(Strings.Left(bSetting, 1)) = "Y" Or Val(WSREC.Setup111) > 0) Then
                Await Ref.CspSeek.MediInfo(yCode, BasePath, PatientSetupRecords(Val(Saup)).Yoyangno)
            Else
                ' When Setup64 is "Y", this branch shows no information at all.
                If UCase(WSREC.Setup64) <> "Y" Then
                    ' The engine is created by reflection and called late-bound, which Option
                    ' Strict Off permits.
                    ModCommon.DllReflection("cspHiraDUREngine.dll", "clsHiraDUREngine").HIRADURMediInfo(durClient, yCode)
                End If
            End If
        End If
    End Function
    Private Async Sub 타과의약품정보조회_Click(sender As Object, e As EventArgs) Handles 타과의약품정보조회.Click
        Dim 항 As String
        Dim 약구 As String
        Dim 전산코드 As String
        With Me.PrescriptionSpread.Sheets("타과오더")
            Dim SearchedIndex As Integer = .ActiveRowIndex
            If Trim(.Cells(SearchedIndex, .Columns("코드").Index).Value) = "" Then Return
            항 = Trim(.Cells(SearchedIndex, .Columns("항").Index).Value)
            약구 = Trim(.Cells(SearchedIndex, .Columns("약구").Index).Value)
            전산코드 = Trim(.Cells(SearchedIndex, .Columns("전산코드").Index).Value)
            Try
                Await MediInfoLoad(Public_Main.durClient, CurrentRecord.Saup, 전산코드, 항, 약구, Hanbang)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End With
    End Sub

End Class
