Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl

    Implements IByEntrySettingsObserver, IHCheop

    ''' <summary>
    ''' Checks one prescribed drug through clsPDS, loaded by reflection from
    ''' cspPreventDrugShopping.dll and called late-bound. The result reaches the caller only through
    ''' PDSFail and the removal of Row with oneDelete, because an Async Sub cannot be awaited.
    ''' </summary>
    Private Async Sub PreventDrugShoppingChk(tJy As cspCalculateStructure.clsCalculateStructure.jyRecord, Optional Row As Integer = 0, Optional NotYe As Boolean = False, Optional PJINCHAL As String = "")
        ' When the 마약류투약내역사용여부 setting is NoUse, no checks run and PDSFail is left untouched.
        If BaseListR.마약류투약내역사용여부.NoUse = True Then Exit Sub

        ' Makes sure pdsfaillog exists, with the create flag set, before any branch below calls
        ' PDSFailLog.
        TableExist(DbConnection, "", WSREC.DBDir, "pdsfaillog", True)
        Dim pds As Object = DllReflection("cspPreventDrugShopping.dll", "clsPDS")

        ' The self-prescription check runs only when a PJINCHAL value is passed.
        If PJINCHAL <> "" Then
            Dim SelfChk As Boolean = False
            ' If the local drugselfprohibit table exists, it decides the self-prescription check
            ' and the server is not asked for its list.
            If TableExist(DbConnection, "", WSREC.DBDir, "drugselfprohibit", False) = True Then
                SelfChk = DSPTableChk(tJy.yCode)
            ElseIf pds.SvrChk(CurrentRecord.Saup) = False Then
                ' Saup is used as a 1-based index into 마약류투약내역조회, so Saup "1" reads entry 0.
                Dim ip = BaseListR.마약류투약내역조회(Val(CurrentRecord.Saup) - 1).IP주소
                Dim name = BaseListR.마약류투약내역조회(Val(CurrentRecord.Saup) - 1).컴퓨터명
                Dim str = "Nims 서버상태가 유효하지 않거나 모듈이 실행되어있지 않을 수 있습니다." & vbCrLf _
                    & "모듈이 실행되어 있다면, 로그인여부를 확인해주세요!!" & vbCrLf _
                    & String.Format("(모듈이 설치된 PC의 IP주소가 '{0}'이고,", ip) & vbCrLf _
                    & String.Format("설치된 PC의 컴퓨터 명이 '{0}'이 맞는지 확인해주세요!!)", name)
                Msg(str, MessageBoxButtons.OK, 1, "")
                Dim FailData = GetPdsFailModel(tJy, "1", "모듈연결실패")
                pds.PDSFailLog(FailData)
            ElseIf Await pds.SelfDrugChk(CurrentRecord.Saup, tJy.yCode) Then
                SelfChk = True
            Else
                Dim FailData = GetPdsFailModel(tJy, "4", "자가처방약물 리스트 조회실패")
                pds.PDSFailLog(FailData)
            End If

            If SelfChk = True Then
                ' "Y" blocks the prescription and "N" lets it pass. Any other reply is logged, and
                ' "2" and "3" also get their own messages.
                Dim PDSPJINCHALEX As String = Await pds.PatientDoctorChk(CurrentRecord.Chart, PJINCHAL, CurrentRecord.Saup)
                If PDSPJINCHALEX = "Y" Then
                    Msg("마약류 자가처방 금지항목입니다. 처방이 불가능합니다.", MessageBoxButtons.OK, 1, "")
                    ' The row is removed and PDSFail is set before returning, so the drug check
                    ' below is skipped.
                    oneDelete(Row, False, 0)
                    PDSFail = True
                    Exit Sub

                ElseIf PDSPJINCHALEX <> "N" Then
                    Dim FailData = GetPdsFailModel(tJy, "5", "환자, 의사일치여부 조회실패")
                    pds.PDSFailLog(FailData)
                    If PDSPJINCHALEX = "2" Then
                        Msg("자가처방 필수 파라미터를 확인하세요!!", MessageBoxButtons.OK, 1, "")
                    ElseIf PDSPJINCHALEX = "3" Then
                        Msg("병원 혹은 의사 인증키 인증 실패", MessageBoxButtons.OK, 1, "")
                    End If
                End If
            End If
        End If

        Dim msgCode As String = ""
        Dim DrugChk As String = ""
        ' If the local drugrequiredcheck table exists, DRCTableChk decides whether to go on and
        ' DrugChk stays empty, so a later failure does not delete the row through that flag.
        If TableExist(DbConnection, "", WSREC.DBDir, "drugrequiredcheck", False) = True Then
            If DRCTableChk(tJy.yCode, msgCode) = False Then Exit Sub
        Else
            msgCode = Await pds.DrugChk(CurrentRecord.Saup, tJy.yCode)

            ' An empty reply from the server lookup is treated as failure: it is logged and the
            ' method ends.
            If msgCode = "" Then
                Dim FailData = GetPdsFailModel(tJy, "2", "마약류리스트 조회실패")
                pds.PDSFailLog(FailData)
                Exit Sub
            End If
            '마약류조회가 된다면 Drugchk를 '1'으로 변환
            DrugChk = "1"
        End If

        If pds.SvrChk(CurrentRecord.Saup) = False Then
            Dim ip = BaseListR.마약류투약내역조회(Val(CurrentRecord.Saup) - 1).IP주소
            Dim name = BaseListR.마약류투약내역조회(Val(CurrentRecord.Saup) - 1).컴퓨터명
            Dim str = "Nims 서버상태가 유효하지 않거나 모듈이 실행되어있지 않을 수 있습니다." & vbCrLf _
                    & "모듈이 실행되어 있다면, 로그인여부를 확인해주세요!!" & vbCrLf _
                    & String.Format("(모듈이 설치된 PC의 IP주소가 '{0}'이고,", ip) & vbCrLf _
                    & String.Format("설치된 PC의 컴퓨터 명이 '{0}'이 맞는지 확인해주세요!!)", name)
            Msg(str, MessageBoxButtons.OK, 1, "")
            Dim FailData = GetPdsFailModel(tJy, "1", "모듈연결실패")
            pds.PDSFailLog(FailData)
            Exit Sub
        Else
            ' PDSExChk gives an exception code, and an empty string means none. Code "03" counts
            ' only when tJy.Yewe is set, while any other code always counts.
            Dim result As String = PDSExChk(tJy)
            If result <> "" Then
                If result <> "03" OrElse (result = "03" AndAlso tJy.Yewe <> "") Then
                    ' A successful exception call ends the method before PDSmsg. A failed call is
                    ' logged and the check goes on.
                    If Await pds.PatientExceptionChk(CurrentRecord.Jinchal, CurrentRecord.Chart, result, CurrentRecord.Saup) Then
                        Exit Sub
                    Else
                        Dim FailData = GetPdsFailModel(tJy, "3", "예외환자api 호출실패")
                        pds.PDSFailLog(FailData)
                    End If
                End If
            End If
        End If


        ' When PDSmsg accepts, PDSCall sends the drug's ysCode and Jy28. When it does not, msgCode
        ' "2" clears PDSFail and any other code sets it.
        If pds.PDSmsg(CurrentRecord.Jumin, CurrentRecord.Jinchal, CurrentRecord.Saup, msgCode) = True Then
            pds.PDSCall(CurrentRecord.Jumin, CurrentRecord.Jinchal, tJy.ysCode, tJy.Jy28, CurrentRecord.Saup)
        ElseIf msgCode = "2" Then '마약류검사 실패시
            PDSFail = False
        Else
            PDSFail = True
            If DrugChk = "1" Then oneDelete(Row, False, 0)
            ' With NotYe and Weibgu "1", the row is removed but PDSFail is cleared again.
            If NotYe = True AndAlso CurrentRecord.Weibgu = "1" Then '접수->수납으로
                oneDelete(Row, False, 0)
                PDSFail = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Yields the row index and model for each visible row of the 진료내역 sheet whose 종류 cell Tag is
    ''' exactly HerbsRxModel. A null Tag or a subclass is skipped, because the test compares GetType
    ''' for equality.
    ''' </summary>
    Private Iterator Function GetRxModelsInSheetView() As IEnumerable(Of (row As Integer, rxModel As HerbsRxModel))
        Dim sp As FarPoint.Win.Spread.SheetView = PrescriptionSpread.Sheets("진료내역")
        For i As Integer = 0 To sp.GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
            Dim tagModel = CellX(sp, i, "종류").Tag

            If sp.Rows(i).Visible = True AndAlso tagModel?.GetType() = GetType(HerbsRxModel) Then
                Yield (i, tagModel)
            End If
        Next
    End Function

End Class
