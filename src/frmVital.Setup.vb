' Prepares the vital-signs user control when it is created: the data panel is made to fill the
' control, the vital sheet and the chart are emptied, data column tags are gathered, columns are
' configured and the graph series checkboxes are restored. Helpers blank a time record's value
' arrays and pick the time used for a new entry.
Imports cspModCommon

Partial Public Class frmVital
    Inherits System.Windows.Forms.UserControl

    Private WithEvents sprVitalHis As FarPoint.Win.Spread.FpSpread
    Public WithEvents btnSave As DevComponents.DotNetBar.ButtonItem
    Public WithEvents btnDelete As DevComponents.DotNetBar.ButtonItem

    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        pnl_Data.Dock = DockStyle.Fill
        sprVital.Sheets(0).RowCount = 0
        ' The tags are read from the columns, so clearing the rows just before does not affect
        ' them.
        SetDataColumnTagList()
        chtVital.Series.Clear()
        '// 스프레드 열 설정
        SpreadColumnSetting()

        GraphChkSetting()

    End Sub


    Private FormLoad As Boolean = False
    Public EditExists As Boolean = False


    Private dataColumnTagList As New List(Of String)

    Private Sub GraphChkSetting()
        ' Checkboxes 0 to 13 each take the matching S flag from the shared vital graph settings.
        SeriesCheck0.Checked = BaseListR.바이탈그래프.S0
        SeriesCheck1.Checked = BaseListR.바이탈그래프.S1
        SeriesCheck2.Checked = BaseListR.바이탈그래프.S2
        SeriesCheck3.Checked = BaseListR.바이탈그래프.S3
        SeriesCheck4.Checked = BaseListR.바이탈그래프.S4
        SeriesCheck5.Checked = BaseListR.바이탈그래프.S5
        SeriesCheck6.Checked = BaseListR.바이탈그래프.S6
        SeriesCheck7.Checked = BaseListR.바이탈그래프.S7
        SeriesCheck8.Checked = BaseListR.바이탈그래프.S8
        SeriesCheck9.Checked = BaseListR.바이탈그래프.S9
        SeriesCheck10.Checked = BaseListR.바이탈그래프.S10
        SeriesCheck11.Checked = BaseListR.바이탈그래프.S11
        SeriesCheck12.Checked = BaseListR.바이탈그래프.S12
        SeriesCheck13.Checked = BaseListR.바이탈그래프.S13
    End Sub

    Private Sub SetDataColumnTagList()
        With sprVital.Sheets(0)
            ' Tags are added in column order from 혈압고 through 비고 inclusive; if 비고 sat left of 혈압고
            ' the loop would add nothing.
            For i As Integer = .Columns("혈압고").Index To .Columns("비고").Index
                dataColumnTagList.Add(CStr(.Columns(i).Tag))
            Next
        End With


    End Sub

    Private Sub vsTimeRecordClear(vstR As vsTimeRecord)
        Dim i As Integer

        ' Vital and glucose fields have four slots (0 to 3), while urine, stool, drainage and
        ' nurse sign have three, so i = 3 clears only the first group.
        For i = 0 To 3
            If i < 3 Then
                vstR.Urine(i) = ""
                vstR.Stool(i) = ""
                vstR.Drainage(i) = ""
                vstR.NurseSign(i) = ""
            End If

            vstR.bpLow(i) = ""
            vstR.bpHigh(i) = ""
            vstR.Temperature(i) = ""
            vstR.Pulse(i) = ""
            vstR.Respire(i) = ""
            vstR.vsTime(i) = ""
            vstR.Glucose(i) = ""
            vstR.bstTime(i) = ""
        Next

    End Sub

    Private ReadOnly Property GetTime() As DateTime
        Get
            ' An unset picker equals DateTime.MinValue; then the current time is formatted as
            ' "HH:mm" and converted back, giving today's date with seconds dropped (14:05:37
            ' becomes 14:05:00).
            Return If(dtiFixHm.Value = Nothing, Format(Now, "HH:mm"), dtiFixHm.Value)
        End Get
    End Property
End Class
