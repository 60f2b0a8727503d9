' Holds two nested helpers for the prescription form. Corona19 holds shared checks over record
' arrays: whether any record has Sanghae "5", whether the Chojae code allows a doctor's fee, and a
' "0"–"3" summary of jy rows. SuakCheckInSheetView reads one row of the form's spread sheet and
' classifies it as 수액 or 정맥주사 by its hCode, mCode and yongbup values. It then searches all of the
' form's jy records for the other kind. Check stores the row's codes in fields that the IsSuak and
' IsJungmaek properties read, so those properties describe the last row checked.
Imports cspModCommon
Imports cspModCommon.JsonConvertCommon
Imports Newtonsoft.Json
Imports cspModels
Imports cspModels.MedicineEx
Imports cspModels.ModelsEx
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModComSpread.modComSpread
Imports cspModCommon.modCommon
Imports cspARS
Imports cspControls
Imports cspModComRecord.modComRecord
Imports DevExpress.Utils
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.ComponentModel
Imports DevExpress.XtraTreeList
Imports DevComponents.Editors
Imports System.Data.SqlClient
Imports System.Data.Common
Imports cspAI
Imports cspModels.ModelsTwo

Partial Public Class frmPrescriptions
    Inherits UserControl
    Implements IByEntrySettingsObserver, IHCheop

    Partial Public Class Corona19
        ''' <summary>
        ''' Returns true when at least one element has a Sanghae of "5"; an empty array gives false.
        ''' </summary>
        Private Shared Function CoronaSanghaeSeek(ojsR() As jsRecord) As Boolean
            Return Array.FindIndex(ojsR, Function(x) x.Sanghae = "5") > -1
        End Function

        ''' <summary>
        ''' Chojae codes "7", "8" and "E" report no doctor's fee, compared case-insensitively
        ''' through UCase; every other value, including an empty one, reports a fee.
        ''' </summary>
        Private Shared Function DoctorsFeeExist(ojrR As jrRecord) As Boolean
            Dim jrRtn As Boolean

            Select Case UCase(ojrR.Chojae)
                Case "7", "8", "E"
                    jrRtn = False
                Case Else
                    jrRtn = True
            End Select

            Return jrRtn
        End Function

        ''' <summary>
        ''' The loop starts at index 1, so element 0 is never examined. Rows whose Gu is in the
        ''' listed set are skipped. Other rows set jy1234 when Giwang sorts at or after "1" as a
        ''' string, and set jyIM otherwise. Example: counted rows with Giwang "2" and "0" give "3",
        ''' only "2" gives "2", only "0" gives "1", and no counted rows give "0".
        ''' </summary>
        Private Shared Function OtherIndexSeek(ojyR() As jyRecord) As String
            Dim jyIM As Boolean
            Dim jy1234 As Boolean
            Dim jyRtn As String

            For fk = 1 To UBound(ojyR)
                Select Case UCase(ojyR(fk).Gu)
                    Case "M", "1", "2", "3", "5", "6", "8", "9"
                    Case Else
                        If ojyR(fk).Giwang >= "1" Then
                            jy1234 = True
                        Else
                            jyIM = True
                        End If
                End Select

            Next

            jyRtn = "0"
            If jy1234 Then
                If jyIM Then
                    jyRtn = "3"
                Else
                    jyRtn = "2"
                End If
            Else
                If jyIM Then jyRtn = "1"
            End If

            Return jyRtn

        End Function
    End Class

    Public Class SuakCheckInSheetView
        Private ReadOnly view As frmPrescriptions
        Private hCode As String
        Private mCode As String
        Private yongbup As String
        Private rowList As List(Of Integer) = New List(Of Integer)

        Private ReadOnly Property TreatmentSheet As SheetView
            Get
                Return view.PrescriptionSpread.Sheets("진료내역")
            End Get
        End Property
        Private ReadOnly Property CurrentJrRecord As jrRecord
            Get
                Return view.CurrentRecord
            End Get
        End Property

        Public ReadOnly Property IsSuak As Boolean
            Get
                Return Is수액(hCode, mCode)
            End Get
        End Property


        Public ReadOnly Property IsJungmaek As Boolean
            Get
                Return Is정맥주사(hCode, mCode, yongbup)
            End Get
        End Property

        Public Sub New(view As frmPrescriptions)
            Me.view = view
        End Sub

        ''' <summary>
        ''' Returns true when the row is one kind and the form's records contain the other kind. A
        ''' row that qualifies as IsSuak looks for any 정맥주사 record; otherwise it looks for any 수액
        ''' record. A row argument of -1 uses the sheet's active row.
        ''' </summary>
        Public Function Check(Optional row As Integer = -1) As Boolean
            If BaseListR.진료실.NoMsg_정맥수액 Then Return False

            If CurrentJrRecord.Weibgu = "2" Then Return False

            If row = -1 Then
                row = TreatmentSheet.ActiveRowIndex
            End If

            hCode = Trim(CellX(TreatmentSheet, row, "항").Value)
            mCode = Trim(CellX(TreatmentSheet, row, "목").Value)
            yongbup = Trim(CellX(TreatmentSheet, row, "용법").Value)

            If Not IsSuak AndAlso Not IsJungmaek Then Return False

            If view.Hanbang Then Return False

            ' Example: a row with hCode "04" and mCode "31" is 수액, so the result is true if any
            ' searched record has mCode "20" or a yongbup that maps to "20".
            Return If(IsSuak, Is정맥주사(GetJyList), Is수액(GetJyList))
        End Function

        ''' <summary>
        ''' Rows queued through AddRows are checked in order, and the loop stops at the first match.
        ''' Each Check call overwrites the shared code fields.
        ''' </summary>
        Public Function CheckAll() As Boolean
            If BaseListR.진료실.NoMsg_정맥수액 Then Return False

            If rowList.Count = 0 Then Return False

            For Each i In rowList
                If Check(i) Then Return True
            Next

            Return False
        End Function

        Public Sub PopupMessage()
            Dim suak As String = "수액 처방이 있으면 정맥내주사는 수액제 주입로를 통한 주사 처방이 가능합니다.!!"
            Msg(suak, MessageBoxButtons.OK, 1, "")
        End Sub

        Public Sub AddRows(row As Integer)
            rowList.Add(row)
        End Sub

        Private Function GetMCodeFromYongbup(yongbup As String) As String
            Dim code = $"14{yongbup}"
            ' Single quotes are doubled so the value stays inside the SQL string literal used in
            ' the filter.
            Dim safeCode = code.Replace("'", "''")
            Dim model = BrData.GetModel("br_mcode", $"AND br_code = '{safeCode}'", False).mcode
            Return model
        End Function

        Private Function Is수액(hCode As String, mCode As String) As Boolean
            If hCode <> "04" Then Return False
            If New List(Of String) From {"30", "31", "32"}.Contains(mCode) Then Return True
            Return False
        End Function

        ''' <summary>
        ''' A record qualifies when hcode is "04" and either mcode is "20" or the br_mcode looked up
        ''' for "14" plus yongbup is "20". An empty yongbup skips the lookup.
        ''' </summary>
        Private Function Is정맥주사(hcode As String, mcode As String, yongbup As String) As Boolean
            If hcode <> "04" Then Return False
            If mcode = "20" Then Return True
            If yongbup = "" Then Return False
            If GetMCodeFromYongbup(yongbup) = "20" Then Return True
            Return False
        End Function

        Private Function Is수액(jyList As List(Of jyRecord)) As Boolean
            Dim index = jyList.FindIndex(Function(x) Is수액(x.hCode, x.mCode))
            Return index > -1
        End Function

        Private Function Is정맥주사(jyList As List(Of jyRecord)) As Boolean
            Dim index = jyList.FindIndex(Function(x) Is정맥주사(x.hCode, x.mCode, x.Yongbup))
            Return index > -1
        End Function

        ''' <summary>
        ''' Only records with a non-empty ysCode and an hCode of "04" are searched.
        ''' </summary>
        Private Function GetJyList() As List(Of jyRecord)
            Return view.GetAllJys(Function(x) x.ysCode <> "" AndAlso x.hCode = "04")
        End Function
    End Class

End Class
