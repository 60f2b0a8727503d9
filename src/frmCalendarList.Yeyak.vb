Imports cspModCommon

Partial Public Class frmCalendarList
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Books the patient on the day right-clicked (YeYakYmd): 예약등록, or a lab booking whose lab code rides on the
    ''' item's Tag.
    ''' </summary>
    Private Sub YeyakInsert(sender As Object, e As EventArgs)
        If Trim(JR.Chart) = "" OrElse Not IsDate(Format(Val(YeYakYmd), "0000-00-00")) Then Return

        FormManager.Show예약등록(New FormManager.Show예약등록Dto With {
            .MUsrR = Private_Main.Public_Main.mUsrR,
            .Chart = JR.Chart,
            .Suname = JR.Suname,
            .Jinchal = JR.Jinchal,
            .Weibgu = JR.Weibgu,
            .Yuhyung = JR.Yuhyung,
            .Ymd = YeYakYmd,
            .Lab = Trim(If(CType(sender, DevComponents.DotNetBar.BaseItem).Tag, "") & "")})
    End Sub
End Class
