Imports cspModCommon.modCommon
Imports FarPoint.Win.Spread

''' <summary>
''' 사용자 입력 항목의 전체 과거력: 환자의 기준일까지 모든 일자의 행을 입력 화면과 같은 열(일자, 시간, var1..var30)로 보인다.
''' </summary>
Public Class frmInputHistory
    Inherits DevComponents.DotNetBar.OfficeForm

    Friend WithEvents sprHis As New FpSpread

    Public Sub New(Gubun As String, Chart As String, Ymd As String)
        Size = New Size(1000, 600)
        StartPosition = FormStartPosition.CenterParent
        sprHis.Dock = DockStyle.Fill
        Controls.Add(sprHis)

        Dim sv = sprHis.Sheets(0)
        ' Column 0 is 일자, column 1 is 시간 and columns 2 to 31 are var1 to var30 (i - 1 gives var1
        ' at i = 2 and var30 at i = 31); label and tag get the same name, and every column is
        ' locked.
        sv.ColumnCount = 32
        sv.RowCount = 0
        For i = 0 To sv.ColumnCount - 1
            Dim name = If(i = 0, "일자", If(i = 1, "시간", $"var{i - 1}"))
            sv.Columns(i).Label = name
            sv.Columns(i).Tag = name
            sv.Columns(i).Locked = True
        Next
        sv.Columns(0).Width = 80

        ' Headers come from the view model's "1" and "2" header models, and rows from its body
        ' models for the chart up to Ymd.
        Dim vm As New inputViewModel(Gubun)
        userInput.HeaderClear({sprHis})
        userInput.HeaderDisplay({sprHis}, vm.GetHeaderModel("1"), vm.GetHeaderModel("2"))
        userInput.HistoryDisplayToSpread(sv, vm.GetBodyModels(Chart, "", Ymd))
    End Sub
End Class
