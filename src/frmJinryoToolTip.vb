Imports FarPoint.Win.Spread
Public Class frmJinryoToolTip
    Public Sub New()
        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        Dim objSheet As FarPoint.Win.Spread.SheetView
        ' Must follow InitializeComponent, which creates the sheets; hides headers on every tab.
        For Each objSheet In FpSpread1.Sheets
            objSheet.ColumnHeader.Visible = False
            objSheet.RowHeader.Visible = False
        Next
    End Sub
End Class
