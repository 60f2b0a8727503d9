' Arranges the chart item panels (pnlCC, pnlPI, pnlPHX, pnlSHX, pnlFHX, pnlROS, pnlPLAN, pnlSE,
' pnlLAB, pnlDIAG) inside pnlLeft in an order taken from one of three sources: a space-separated
' list passed in, a per-Jinchal string in baselist, or per-item numbers in baselist with fixed
' defaults. 항목순서불러오기 is the entry point: it builds a key-to-position map, falls back to
' HMNumSeekByJinryo, and falls back again to HMNumSet. Both layout loops clear pnlLeft, sort by
' position, dock the first entry Fill and the rest Bottom, and place each panel's splitter
' directly after it in child order. The rest of the file reloads data when the first-visit date
' changes and saves the screen layout.
Imports cspModCommon.modCommon
imports cspModCommon
Imports cspModels.Database
Imports cspModels.Models
Imports DevExpress.XtraEditors


Partial Public Class frmFirstChart
    Inherits System.Windows.Forms.Form

#Region "항목에 따른 패널 생성 및 숫자에 따른 도킹 순서 결정"
    ''' <summary>
    ''' Builds the item order from RemovedHM, or else from the Jinchal record in baselist, and
    ''' rebuilds pnlLeft with only the panels named in that order. When neither source yields a map,
    ''' it hands off to HMNumSet, which shows all ten panels.
    ''' </summary>
    Private Sub 항목순서불러오기(RemovedHM As String)
        Dim HM As New Dictionary(Of String, Integer)
        Dim ItmList() As String = RemovedHM.Split(" ")
        ' Position comes from place in the list, counting from 1 after blank tokens from repeated
        ' spaces are dropped. For example, "P/I  C/C LAB" gives {P/I:1, C/C:2, LAB:3}. A key
        ' repeated in the list makes ToDictionary throw, and a Nothing RemovedHM fails at Split.
        Dim sortedHM As Dictionary(Of String, Integer) = ItmList.
                 Where(Function(value) Not String.IsNullOrWhiteSpace(value)).
                 Select(Function(value, index) New With {.Key = value, .Value = index + 1}).
                 ToDictionary(Function(pair) pair.Key, Function(pair) pair.Value)

        ' An empty or whitespace-only RemovedHM leaves sortedHM empty, so the stored order for
        ' ChartRecord.Jinchal is used instead.
        If sortedHM.Count > 0 Then
            HM = sortedHM
        Else
            HM = HMNumSeekByJinryo(ChartRecord.Jinchal)
        End If

        ' HMNumSeekByJinryo returns Nothing when no order string is stored, which routes to the
        ' per-item numbering in HMNumSet.
        If HM IsNot Nothing Then
            ' Clearing first means any panel whose key is absent from HM is not re-added and so
            ' disappears from the layout.
            pnlLeft.Controls.Clear()

            Dim orderdHM = (From x In HM
                                        Order By x.Value Ascending Select x).ToList
            ' countP is the next child index to assign and advances by two for each matched key
            ' (panel, then splitter). A key that matches no Case adds nothing and leaves countP
            ' unchanged.
            Dim countP As Int32 = 0
            For i = 0 To orderdHM.Count - 1
                Select Case orderdHM(i).Key
                    Case "C/C"
                        pnlLeft.Controls.Add(pnlCC)

                        ' WinForms docks children from the highest child index down, so the Bottom
                        ' panels stack upward from the bottom edge and the Fill panel at index 0
                        ' takes what is left. For {P/I:1, C/C:2, LAB:3}, the indices are pnlPI 0
                        ' (Fill), SplitterPI 1, pnlCC 2, SplitterCC 3, pnlLAB 4, SplitterLAB 5,
                        ' which displays P/I, C/C, LAB from top to bottom. Fill depends on the
                        ' loop index i, not on whether an earlier key matched.
                        If i = 0 Then
                            pnlCC.Dock = DockStyle.Fill
                        Else
                            pnlCC.Dock = DockStyle.Bottom
                        End If
                        ' Pinning the child index explicitly keeps the z-order equal to the sorted
                        ' order, because docking is resolved from that order.
                        pnlLeft.Controls.SetChildIndex(pnlCC, countP)
                        countP += 1
                        pnlLeft.Controls.Add(SplitterCC)
                        pnlLeft.Controls.SetChildIndex(SplitterCC, countP)
                        countP += 1
                    Case "P/I"
                        pnlLeft.Controls.Add(pnlPI)

                        If i = 0 Then
                            pnlPI.Dock = DockStyle.Fill
                        Else
                            pnlPI.Dock = DockStyle.Bottom
                        End If
                        pnlLeft.Controls.SetChildIndex(pnlPI, countP)
                        countP += 1
                        pnlLeft.Controls.Add(SplitterPI)
                        pnlLeft.Controls.SetChildIndex(SplitterPI, countP)
                        countP += 1
                    Case "P/Hx"
                        pnlLeft.Controls.Add(pnlPHX)

                        If i = 0 Then
                            pnlPHX.Dock = DockStyle.Fill
                        Else
                            pnlPHX.Dock = DockStyle.Bottom
                        End If
                        pnlLeft.Controls.SetChildIndex(pnlPHX, countP)
                        countP += 1
                        pnlLeft.Controls.Add(SplitterPHX)
                        pnlLeft.Controls.SetChildIndex(SplitterPHX, countP)
                        countP += 1
                    Case "S/Hx"
                        pnlLeft.Controls.Add(pnlSHX)

                        If i = 0 Then
                            pnlSHX.Dock = DockStyle.Fill
                        Else
                            pnlSHX.Dock = DockStyle.Bottom
                        End If
                        pnlLeft.Controls.SetChildIndex(pnlSHX, countP)
                        countP += 1
                        pnlLeft.Controls.Add(SplitterSHX)
                        pnlLeft.Controls.SetChildIndex(SplitterSHX, countP)
                        countP += 1
                    Case "F/Hx"
                        pnlLeft.Controls.Add(pnlFHX)

                        If i = 0 Then
                            pnlFHX.Dock = DockStyle.Fill
                        Else
                            pnlFHX.Dock = DockStyle.Bottom
                        End If
                        pnlLeft.Controls.SetChildIndex(pnlFHX, countP)
                        countP += 1
                        pnlLeft.Controls.Add(SplitterFHX)
                        pnlLeft.Controls.SetChildIndex(SplitterFHX, countP)
                        countP += 1
                    Case "ROS"
                        pnlLeft.Controls.Add(pnlROS)

                        If i = 0 Then
                            pnlROS.Dock = DockStyle.Fill
                        Else
                            pnlROS.Dock = DockStyle.Bottom
                        End If
                        pnlLeft.Controls.SetChildIndex(pnlROS, countP)
                        countP += 1
                        pnlLeft.Controls.Add(SplitterROS)
                        pnlLeft.Controls.SetChildIndex(SplitterROS, countP)
                        countP += 1
                    Case "PLAN"
                        pnlLeft.Controls.Add(pnlPLAN)

                        If i = 0 Then
                            pnlPLAN.Dock = DockStyle.Fill
                        Else
                            pnlPLAN.Dock = DockStyle.Bottom
                        End If
                        pnlLeft.Controls.SetChildIndex(pnlPLAN, countP)
                        countP += 1
                        pnlLeft.Controls.Add(SplitterPLAN)
                        pnlLeft.Controls.SetChildIndex(SplitterPLAN, countP)
                        countP += 1
                    Case "SE"
                        pnlLeft.Controls.Add(pnlSE)

                        If i = 0 Then
                            pnlSE.Dock = DockStyle.Fill
                        Else
                            pnlSE.Dock = DockStyle.Bottom
                        End If
                        pnlLeft.Controls.SetChildIndex(pnlSE, countP)
                        countP += 1
                        pnlLeft.Controls.Add(SplitterSE)
                        pnlLeft.Controls.SetChildIndex(SplitterSE, countP)
                        countP += 1
                    Case "LAB"
                        pnlLeft.Controls.Add(pnlLAB)

                        If i = 0 Then
                            pnlLAB.Dock = DockStyle.Fill
                        Else
                            pnlLAB.Dock = DockStyle.Bottom
                        End If
                        pnlLeft.Controls.SetChildIndex(pnlLAB, countP)
                        countP += 1
                        pnlLeft.Controls.Add(SplitterLAB)
                        pnlLeft.Controls.SetChildIndex(SplitterLAB, countP)
                        countP += 1
                    Case "DIAG"
                        pnlLeft.Controls.Add(pnlDIAG)

                        If i = 0 Then
                            pnlDIAG.Dock = DockStyle.Fill
                        Else
                            pnlDIAG.Dock = DockStyle.Bottom
                        End If
                        pnlLeft.Controls.SetChildIndex(pnlDIAG, countP)
                        countP += 1
                        pnlLeft.Controls.Add(SplitterDIAG)
                        pnlLeft.Controls.SetChildIndex(SplitterDIAG, countP)
                        countP += 1

                End Select
            Next
        Else
            Call HMNumSet()
        End If
    End Sub

    ''' <summary>
    ''' Orders all ten panels by numbers stored per item code in baselist, with default slots for
    ''' items whose stored number is 0. The layout loop below repeats the one in 항목순서불러오기, so
    ''' changes to panel handling must be made in both places.
    ''' </summary>
    Private Sub HMNumSet()
        ' These lookup codes have no slash ("CC", "PHx"), unlike the dictionary keys used for
        ' layout ("C/C", "P/Hx").
        Dim NumCC As Integer = HMNumSeek("CC")
        Dim NumPI As Integer = HMNumSeek("PI")
        Dim NumPHx As Integer = HMNumSeek("PHx")
        Dim NumSHx As Integer = HMNumSeek("SHx")
        Dim NumFHx As Integer = HMNumSeek("FHx")
        Dim NumROS As Integer = HMNumSeek("ROS")
        Dim NumPLAN As Integer = HMNumSeek("PLAN")
        Dim NumSE As Integer = HMNumSeek("SE")
        Dim NumLAB As Integer = HMNumSeek("LAB")
        Dim NumDiag As Integer = HMNumSeek("DIAG")

        ' A stored 0 is replaced by the item's default slot, 0 to 9 in the order C/C through DIAG.
        ' C/C's default is already 0, so its line changes nothing. If every item returns 0, the
        ' panels appear as C/C (Fill), then P/I, P/Hx and onward down to DIAG.
        If NumCC = 0 Then NumCC = 0
        If NumPI = 0 Then NumPI = 1
        If NumPHx = 0 Then NumPHx = 2
        If NumSHx = 0 Then NumSHx = 3
        If NumFHx = 0 Then NumFHx = 4
        If NumROS = 0 Then NumROS = 5
        If NumPLAN = 0 Then NumPLAN = 6
        If NumSE = 0 Then NumSE = 7
        If NumLAB = 0 Then NumLAB = 8
        If NumDiag = 0 Then numDiag = 9

        Dim dicNum As New Dictionary(Of String, Integer)
        dicNum.Add("C/C", NumCC)
        dicNum.Add("P/I", NumPI)
        dicNum.Add("P/Hx", NumPHx)
        dicNum.Add("S/Hx", NumSHx)
        dicNum.Add("F/Hx", NumFHx)
        dicNum.Add("ROS", NumROS)
        dicNum.Add("PLAN", NumPLAN)
        dicNum.Add("SE", NumSE)
        dicNum.Add("LAB", NumLAB)
        dicNum.Add("DIAG", NumDiag)

        pnlLeft.Controls.Clear()
        ' Different items may end up with the same number, for example LAB stored as 1 and P/I
        ' defaulted to 1. The LINQ Order By is stable, so equal numbers keep the order the
        ' dictionary enumerates them in, and only the first one gets Fill.
        Dim orderdHM = (From x In dicNum
                                    Order By x.Value Ascending Select x).ToList
        Dim countP As Int32 = 0
        For i = 0 To orderdHM.Count - 1
            Select Case orderdHM(i).Key
                Case "C/C"
                    pnlLeft.Controls.Add(pnlCC)

                    If i = 0 Then
                        pnlCC.Dock = DockStyle.Fill
                    Else
                        pnlCC.Dock = DockStyle.Bottom
                    End If
                    pnlLeft.Controls.SetChildIndex(pnlCC, countP)
                    countP += 1
                    pnlLeft.Controls.Add(SplitterCC)
                    pnlLeft.Controls.SetChildIndex(SplitterCC, countP)
                    countP += 1
                Case "P/I"
                    pnlLeft.Controls.Add(pnlPI)

                    If i = 0 Then
                        pnlPI.Dock = DockStyle.Fill
                    Else
                        pnlPI.Dock = DockStyle.Bottom
                    End If
                    pnlLeft.Controls.SetChildIndex(pnlPI, countP)
                    countP += 1
                    pnlLeft.Controls.Add(SplitterPI)
                    pnlLeft.Controls.SetChildIndex(SplitterPI, countP)
                    countP += 1
                Case "P/Hx"
                    pnlLeft.Controls.Add(pnlPHX)

                    If i = 0 Then
                        pnlPHX.Dock = DockStyle.Fill
                    Else
                        pnlPHX.Dock = DockStyle.Bottom
                    End If
                    pnlLeft.Controls.SetChildIndex(pnlPHX, countP)
                    countP += 1
                    pnlLeft.Controls.Add(SplitterPHX)
                    pnlLeft.Controls.SetChildIndex(SplitterPHX, countP)
                    countP += 1
                Case "S/Hx"
                    pnlLeft.Controls.Add(pnlSHX)

                    If i = 0 Then
                        pnlSHX.Dock = DockStyle.Fill
                    Else
                        pnlSHX.Dock = DockStyle.Bottom
                    End If
                    pnlLeft.Controls.SetChildIndex(pnlSHX, countP)
                    countP += 1
                    pnlLeft.Controls.Add(SplitterSHX)
                    pnlLeft.Controls.SetChildIndex(SplitterSHX, countP)
                    countP += 1
                Case "F/Hx"
                    pnlLeft.Controls.Add(pnlFHX)

                    If i = 0 Then
                        pnlFHX.Dock = DockStyle.Fill
                    Else
                        pnlFHX.Dock = DockStyle.Bottom
                    End If
                    pnlLeft.Controls.SetChildIndex(pnlFHX, countP)
                    countP += 1
                    pnlLeft.Controls.Add(SplitterFHX)
                    pnlLeft.Controls.SetChildIndex(SplitterFHX, countP)
                    countP += 1
                Case "ROS"
                    pnlLeft.Controls.Add(pnlROS)

                    If i = 0 Then
                        pnlROS.Dock = DockStyle.Fill
                    Else
                        pnlROS.Dock = DockStyle.Bottom
                    End If
                    pnlLeft.Controls.SetChildIndex(pnlROS, countP)
                    countP += 1
                    pnlLeft.Controls.Add(SplitterROS)
                    pnlLeft.Controls.SetChildIndex(SplitterROS, countP)
                    countP += 1
                Case "PLAN"
                    pnlLeft.Controls.Add(pnlPLAN)

                    If i = 0 Then
                        pnlPLAN.Dock = DockStyle.Fill
                    Else
                        pnlPLAN.Dock = DockStyle.Bottom
                    End If
                    pnlLeft.Controls.SetChildIndex(pnlPLAN, countP)
                    countP += 1
                    pnlLeft.Controls.Add(SplitterPLAN)
                    pnlLeft.Controls.SetChildIndex(SplitterPLAN, countP)
                    countP += 1
                Case "SE"
                    pnlLeft.Controls.Add(pnlSE)

                    If i = 0 Then
                        pnlSE.Dock = DockStyle.Fill
                    Else
                        pnlSE.Dock = DockStyle.Bottom
                    End If
                    pnlLeft.Controls.SetChildIndex(pnlSE, countP)
                    countP += 1
                    pnlLeft.Controls.Add(SplitterSE)
                    pnlLeft.Controls.SetChildIndex(SplitterSE, countP)
                    countP += 1
                Case "LAB"
                    pnlLeft.Controls.Add(pnlLAB)

                    If i = 0 Then
                        pnlLAB.Dock = DockStyle.Fill
                    Else
                        pnlLAB.Dock = DockStyle.Bottom
                    End If
                    pnlLeft.Controls.SetChildIndex(pnlLAB, countP)
                    countP += 1
                    pnlLeft.Controls.Add(SplitterLAB)
                    pnlLeft.Controls.SetChildIndex(SplitterLAB, countP)
                    countP += 1
                Case "DIAG"
                    pnlLeft.Controls.Add(pnlDIAG)

                    If i = 0 Then
                        pnlDIAG.Dock = DockStyle.Fill
                    Else
                        pnlDIAG.Dock = DockStyle.Bottom
                    End If
                    pnlLeft.Controls.SetChildIndex(pnlDIAG, countP)
                    countP += 1
                    pnlLeft.Controls.Add(SplitterDIAG)
                    pnlLeft.Controls.SetChildIndex(SplitterDIAG, countP)
                    countP += 1
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Reads one item's position number from the bl_etc1 column of the baselist row for this code
    ''' under the '초진차트항목이름' group. The value is cast to INTEGER in SQL, and the caller treats 0 as
    ''' unset.
    ''' </summary>
    Private Function HMNumSeek(Code As String) As Integer
        Dim Query As String
        Query = " SELECT CAST(bl_etc1 as INTEGER) FROM baselist WHERE bl_gubun = '초진차트항목이름' AND bl_code = @Code "
        Return DpQueryFirst(Of Integer)(DbConnection, Query, New With {.Code = Code}, "cs2002")
    End Function

    ''' <summary>
    ''' Reads the order string stored under the Jinryo code in the same baselist group and parses it
    ''' into a key-to-position map. For example, "C/C:1 LAB:2" becomes {C/C:1, LAB:2}.
    ''' </summary>
    Private Function HMNumSeekByJinryo(Jinryo As String) As Dictionary(Of String, Integer)
        Dim List As New List(Of String)
        Dim returnValue As New Dictionary(Of String, Integer)

        Dim Query As String
        Query = " SELECT bl_etc1 FROM baselist WHERE bl_gubun = '초진차트항목이름' AND bl_code = @Jinryo "
        Dim hmJinryo As String = DpQueryFirst(Of String)(DbConnection, Query, New With {.Jinryo = Jinryo}, "cs2002")
        ' In VB, a Nothing string equals "", so both a missing value and an empty value return
        ' Nothing and send the caller to HMNumSet.
        If hmJinryo <> "" Then
            List = hmJinryo.Split(" ").ToList
            For i = 0 To List.Count - 1
                If List(i) <> "" Then
                    ' Each non-empty token must have the form key:number. A token without ':'
                    ' fails when li(1) is read, a repeated key makes Add throw, and a non-numeric
                    ' number fails when li(1) is converted to Integer for the dictionary value.
                    Dim li As String() = Split(List(i), ":")
                    returnValue.Add(li(0), li(1))
                End If
            Next
            Return returnValue
        Else
            Return Nothing
        End If
    End Function
#End Region

    Private Sub dtpFirstYmd_ValueChanged(sender As Object, e As EventArgs) Handles dtpFirstYmd.ValueChanged
        ' While FormLoadChk is False, date changes do not trigger DataLoad.
        If FormLoadChk = True Then
            DataLoad(False, 0)
        End If
    End Sub

    Private Sub bBtn화면저장_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bBtn화면저장.ItemClick
        ' Control sizes are collected into the FirstChart_화면저장 setting of a new settings instance,
        ' and Save writes them to the user settings store.
        Dim screenSettings As New My.MySettings
        ControlsSize_MakeCollection(Me, screenSettings.FirstChart_화면저장)
        screenSettings.Save()

        ' Panel settings are saved separately after the control sizes, and the confirmation
        ' message is shown only after both steps have finished.
        SavePanelSettings()
        Msg("화면 저장되었습니다.", MessageBoxButtons.OK, 1, "")
    End Sub
End Class
