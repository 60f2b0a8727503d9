' Opens a search form covering one month ending at a given day, passing the caller's delegate
' through, and shows it positioned at the calling control.
Imports System.Windows.Forms

Public Class clsKeyword

    Public Shared Sub Search(ByVal Ymd As String, popUpCtrl As Control, myDelegate As [Delegate], Optional TitleText As String = Nothing)
        Dim strDate As String
        Dim dtStDate As DateTime
        Dim edDate As DateTime


        ' Val then the mask inserts dashes into an eight-digit number so IsDate can parse it.
        strDate = Format(Val(Ymd), "0000-00-00")

        ' Today is the fallback when parsing fails.
        edDate = Date.Now

        If IsDate(strDate) Then
            edDate = CDate(strDate)
        End If

        dtStDate = edDate.AddMonths(-1)

        Dim searchForm As New frmNurseRecordSearch(dtStDate, edDate, myDelegate, TitleText)

        Dim targetPoint = popUpCtrl.PointToScreen(New Point(0, 0))
        ' Centers the form on the control; a control at 100 with width 200 and form width 300
        ' gives 50.
        Dim posX As Integer = CInt(targetPoint.X + popUpCtrl.Width / 2 - searchForm.Width / 2)
        ' Places the form 25 pixels below the control's top edge.
        Dim posY As Integer = targetPoint.Y + 25
        searchForm.Location = New Point(posX, posY)
        searchForm.Show()
    End Sub
End Class
