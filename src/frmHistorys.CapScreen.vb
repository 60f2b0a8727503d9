' Opens drug information for the item stored on the button's Tag, and gathers screen-capture
' records for the history view. SetCapModelList must run first to load or clear the shared
' capModels list. CapModelListExists and SetDdList then read that list, with SetDdList appending
' one record per capture tagged with code_screen_shot. GetCaYmdList stands apart and returns
' capture dates for a chart through the same reflected CaViewModel.
Imports cspModCommon
Imports cspModCommon.modCommon
Imports System.Data.SqlClient
Imports cspModels

Partial Public Class frmHistorys
    Inherits UserControl

    Private Async Sub 의약품정보조회_Click(sender As Object, e As EventArgs) Handles 의약품정보조회.Click
        Try
            ' Nothing happens unless the Tag holds exactly three strings, which are passed in
            ' order to MediInfoLoad; any failure is shown as a message.
            If TypeOf 의약품정보조회.Tag Is Tuple(Of String, String, String) Then
                Dim info = DirectCast(의약품정보조회.Tag, Tuple(Of String, String, String))
                Await frmPrescriptions.MediInfoLoad(Public_Main.durClient, JR.Saup, info.Item1, info.Item2, info.Item3, Hanbang)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Partial Private Class CapScreen
        Public ReadOnly Property CapModelListExists As Boolean
            Get
                Return capModels IsNot Nothing AndAlso capModels.Count > 0
            End Get
        End Property
        Public Sub SetCapModelList(ddGubun As String, chart As String, sYmd As String, eYmd As String)
            ' Capture records load only when JuyoKwamok is "1"; otherwise, or when ddGubun is
            ' non-empty, the list is cleared so later calls see no captures.
            If modCommon.WSREC.JuyoKwamok <> "1" Then
                '캡처 안함
                capModels = Nothing
            Else
                '캡처
                If ddGubun <> "" Then
                    capModels = Nothing
                    Exit Sub
                End If

                Dim asmCaModel = modCommon.DllReflection("cspImage.exe", "CaViewModel")

                capModels = asmCaModel.GetModelsCap(Chart:=chart, Ymd:=sYmd, eYmd:=eYmd, Gubun:="S")
            End If
        End Sub
        ''' <summary>
        ''' Returns False and leaves ddList unchanged when no captures are loaded.
        ''' </summary>
        Public Function SetDdList(ddList As List(Of cspCalculateStructure.clsCalculateStructure.ddRecord)) As Boolean
            If CapModelListExists Then
                Dim ddRecord As New cspCalculateStructure.clsCalculateStructure.ddRecord
                For Each o In capModels
                    ddRecord.Dup = o.Auto
                    ddRecord.Gubun = code_screen_shot
                    ddRecord.Chart = o.chart
                    ddRecord.Code = o.Etc
                    ddRecord.Ymd = o.Ymd
                    ddRecord.Yuhyung = o.Yuhyung
                    ddList.Add(ddRecord)
                Next
                SetDdList = True
            Else
                SetDdList = False
            End If
        End Function
        Public Shared Function GetCaYmdList(chart As String, whereQuery As String) As List(Of String)
            Dim asmCaModel = modCommon.DllReflection("cspImage.exe", "CaViewModel")
            Dim ymdModels = asmCaModel.GetCaList(chart:=chart, fromQuery:="ca_ymd", whereQuery:=whereQuery)
            GetCaYmdList = New List(Of String)
            ' An empty result yields an empty list, never Nothing.
            For i = 0 To ymdModels.Count - 1
                GetCaYmdList.Add(ymdModels(i).ymd)
            Next
        End Function
    End Class

End Class
