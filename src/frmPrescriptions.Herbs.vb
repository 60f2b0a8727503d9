' Manages herbal prescription records (HerbsRxModel) inside the prescriptions control: placing
' them on the "진료내역" sheet, checking required disease codes, and saving, printing and offering
' submission of them. ShowHerbsRx hands HerbsRxResponse to an external herbs object as a callback.
' That callback places the returned record through InputHerbs, either as a new row or over the row
' that GetRowInSheetView finds for a previous record. SaveHerbsRx and ValidSaveRxSkcode act only
' when BaseListR.첩약건보.사용 is on.
Option Strict Off
Option Explicit On

Imports ComPublic.Prescription.Extension
Imports ComPublic.Prescription.Models
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon.RedoSsangUtils
Imports cspControls
Imports cspModels
Imports cspModComSpread.modComSpread
Imports cspModCommon.HerbsPresRepository
Imports cspModCommon
Imports System.Linq.Expressions
Imports cspModComRecord.Models
Imports cspVarSetup.clsVarSetup
Imports ComPublic.Prescription.FormMediator
Imports cspCalculateStructure
Imports cspModComRecord
Imports ComPublic.Prescription

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl : Implements IByEntrySettingsObserver
    Implements IHCheop
#Region " Windows Form 디자이너에서 생성한 코드 "

    'UserControl은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        ' The Finally block makes sure the base Dispose still runs even if disposing the
        ' components throws.
        Try
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    'Windows Form 디자이너에 필요합니다.

#End Region

#Region "첩약시범사업 관련"
    Private Sub SaveHerbsRx(jr As jrRecord, jy As jyRecord)
        ' Only entries of Kind "1" are handled, and their obj is cast to HerbsRxModel; with the
        ' feature off nothing is saved, printed or submitted.
        If BaseListR.첩약건보.사용 AndAlso jy.Kind = "1" Then
            Dim rx = CType(jy.obj, HerbsRxModel)
            If rx Is Nothing Then
                Exit Sub
            End If
            ' Brings Skcode in line with what frmSkCodes now holds for the record's Skgubun, and
            ' marks the record Modified only when the value differs.
            Dim skGubun = frmSkCodes.GetSkcode(rx.Skgubun)
            If rx.Skcode <> skGubun Then
                rx.Skcode = skGubun
                rx.DataState = DataState.Modified
            End If
            rx.Jrauto = jr.Auto
            rx.Jyauto = jy.Auto
            ' Detail lines are saved under rx.Auto only when the header save reports success.
            If HerbsRxRepository.Save(rx, _currentUser.ID) Then
                HerbsRxlRepository.Save(rx.Auto, rx.Rxls, _currentUser.ID)
            End If

            If rx.WillPrint Then
                Dim objHerbs = DllRef("cspHerbs.dll", "clsHerbs")
                ' Gubun "01" and "02" both print through PrintRxPub and "03" through PrintRxPharm;
                ' any other value prints nothing.
                Select Case Trim(rx.Gubun)
                    Case "01"
                        objHerbs.PrintRxPub(rx.Auto)
                    Case "02"
                        objHerbs.PrintRxPub(rx.Auto)
                    Case "03"
                        objHerbs.PrintRxPharm(rx.Auto)
                End Select
            End If

            ' herbsSubmit stores Send as "1" after a successful submit, so a record saved with
            ' that flag is not offered for submission again.
            If Trim(rx.Send) <> "1" Then
                If MsgBox("건강보험 첩약시범사업 첩약처방을 심평원에 제출하시겠습니까.?", MsgBoxStyle.YesNo, "예 시 회 사 (주)") = MsgBoxResult.Yes Then
                    herbsSubmit(rx.Auto)
                End If
            End If
        End If
    End Sub

    Private Sub herbsSubmit(ByVal rxAuto As Long)
        Dim objHerbsEForm
        objHerbsEForm = DllReflection("cspHiraEFormIntf.dll", "clsHiraEFormHerbs")
        If objHerbsEForm.herbsSubmit(rxAuto) Then
            HerbsRxRepository.UpdateSend(rxAuto, "1", _currentUser.ID)
        End If
    End Sub

    '첩약 일람불러와서 현재 진료내역에 Sprinput
    Private Sub HerbsRxResponse(rx As HerbsRxModel, prevRx As HerbsRxModel, skCode As String, bigupYsCodes As List(Of String))
        ' When prevRx is not found on the sheet, no row is input, but the sk code and the extra
        ' code steps below still run.
        If prevRx Is Nothing Then
            InputHerbs(rx)
        Else
            Dim row = GetRowInSheetView(prevRx)
            If row > -1 Then
                InputHerbs(rx, row)
            End If
        End If
        If skCode <> "" Then
            ' Skgubun "1" gives slot 0 and "2" gives slot 1; a non-numeric value gives Val 0 and
            ' so slot -1.
            Dim idx As Integer = Val(rx.Skgubun) - 1

            ' The code is added only when MoveSk reports that it could not move it to the slot.
            If Not frmSkCodes.MoveSk(skCode, idx) Then
                frmSkCodes.AddSk(skCode, idx)
            End If
        End If
        ' Each extra code becomes its own order row of kind "2" with orderChk "Y".
        If bigupYsCodes.Count > 0 Then
            bigupYsCodes.
                ForEach(Sub(ysCode) SprInput(New SprInputDto With {
                .ysCode = ysCode,
                .orderChk = "Y",
                .kind = "2"
                }))
        End If

        LeaveRow(CurrentRecord, False, False)

    End Sub

    ''' <summary>
    ''' Scans rows 0 through the last row holding data and returns the first row whose "종류" Tag
    ''' equals rx, or -1 when no row matches.
    ''' </summary>
    Private Function GetRowInSheetView(rx As HerbsRxModel) As Integer
        Dim sheet = PrescriptionSpread.Sheets("진료내역")
        Dim vLastRow = sheet.GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
        Dim vPrevRow = 0
        For vPrevRow = 0 To vLastRow
            Dim co = CellX(sheet, vPrevRow, "종류").Tag
            ' The null-conditional call skips rows with no Tag, and the exact type comparison
            ' skips any other Tag type.
            If co?.GetType() = GetType(HerbsRxModel) Then
                If rx.Equals(co) Then
                    Return vPrevRow
                End If
            End If
        Next

        Return -1
    End Function

    ''' <summary>
    ''' Returns False only when the user answers No to a warning; otherwise True, including when the
    ''' feature is off.
    ''' </summary>
    Private Function ValidSaveRxSkcode() As Boolean
        If Not BaseListR.첩약건보.사용 Then
            Return True
        End If

        For Each rx In GetRxModelsInSheetView()
            Dim diseases = HerbsPresRepository.GetDisease(rx.Item2.Code, rx.Item2.Ymd)
            Dim convSkCodes = ConvertHerbsUtils.DiseaseToSkCodes(diseases)
            Dim rxSkCode = frmSkCodes.GetSkcode(convSkCodes.Item1)
            Dim gubun = convSkCodes.Item1
            ' Only disease groups "1" and "2" are checked. The check passes when any required code
            ' occurs as a substring of the current sk code string. A Nothing sk code leaves
            ' orderChk False.
            If gubun = "1" OrElse gubun = "2" Then
                Dim orderChk = False
                For Each code In convSkCodes.Item2
                    If rxSkCode?.IndexOf(code) > -1 Then
                        orderChk = True
                        Exit For
                    End If
                Next
                If Not orderChk Then
                    ' The row is shown 1-based, so sheet row 0 reads as 1. Group "1" is labelled
                    ' "주" and group "2" "제 2부". The required codes follow a rule of 95 dashes, one
                    ' code per line.
                    Dim message =
                        String.Format("{0}줄 첩약처방에 해당 질병군({1})에 대한 `{2}상병`은 필수입력해야합니다." & vbCrLf &
                        "{3}" & vbCrLf & "{4}" & vbCrLf & vbCrLf &
                        "그래도 진행하시겠습니까?",
                        rx.Item1 + 1, diseases,
                        If(convSkCodes.Item1 = "1", "주", "제 2부"),
                        New String("-"c, 95),
                        String.Join(vbCrLf, convSkCodes.Item2.Select(Function(x) $" - {x}")))

                    If Msg(message, MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then
                        Return False
                    End If
                End If

            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Returns the first record on the sheet, or Nothing when there is none.
    ''' </summary>
    Private Function GetRxModelInSheetView() As HerbsRxModel
        For Each rx In GetRxModelsInSheetView()
            Return rx.Item2
        Next
        Return Nothing
    End Function

    Public Function GetJrHerbs() As String
        ' Returns "1" only when the feature is on, Hanbang is set and at least one herbal record
        ' is on the sheet.
        If Not BaseListR.첩약건보.사용 OrElse Not Hanbang Then Return ""
        Dim rx = GetRxModelInSheetView()
        If rx Is Nothing Then
            Return ""
        Else
            Return "1"
        End If
    End Function

    Public Sub InputHerbs(rx As HerbsRxModel, Optional row As Integer = -1)
        ' Only a new row advances MAXJYSEQ, which becomes its MIlto; replacing a row leaves the
        ' counter unchanged.
        If row = -1 Then
            Public_Main.MAXJYSEQ += 1
        End If

        ' Gubun "01" gives Send "R" and "01" for bCode and jCode; any other value gives "N" and
        ' empty codes.
        Dim send = If(Trim(rx.Gubun) = "01", "R", "N")
        Dim bCode = If(Trim(rx.Gubun) = "01", "01", "")
        Dim jCode = If(Trim(rx.Gubun) = "01", "01", "")
        ' Ilto and Haesu are fixed at 1, and Danga is derived as Kumak / Chongto; for example,
        ' 30000 over 20 gives 1500.
        Me.InputData(New InputDataDto With
                         {
                             .Row = row,
                             .Kind = "1"c,
                             .YsCode = rx.Code,
                             .Myung = GetName(rx.Code, rx.Ymd),
                             .Ilto = 1,
                             .Haesu = 1,
                             .Chongto = rx.Chongto,
                             .Gu = rx.Gu,
                             .HCode = "03",
                             .MCode = "11",
                             .MIlto = Public_Main.MAXJYSEQ,
                             .Danga = rx.Kumak / rx.Chongto,
                             .Kumak = rx.Kumak,
                             .HerbsRx = rx,
                             .Yakgu = "4",
                             .Send = send, .bCode = bCode, .jCode = jCode
                         })

    End Sub

    Public Sub ShowHerbsRx()
        If CurrentRecord.Chart = "" Then Return
        ' The records already on the sheet are passed along, so the external dialog receives them
        ' together with the callback.
        Dim prevRxes = GetRxModelsInSheetView().Select(Function(x) x.Item2)

        Dim objHerbs = DllRef("cspHerbs.dll", "clsHerbs")
        Call objHerbs.ShowHerbsRx(_currentUser, CurrentRecord, prevRxes, New Action(Of HerbsRxModel, HerbsRxModel, String, List(Of String))(AddressOf HerbsRxResponse))

    End Sub

#End Region

End Class
