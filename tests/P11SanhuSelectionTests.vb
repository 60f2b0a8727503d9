Imports Xunit
Imports cspModCommon

Partial Public Class P11DutyToolsTests
    ''' <summary>On the sequelae screen, opened as the example host opens it, the visits dragged over with the mouse are the
    ''' block that its menu's 산재후유 - 선택 sets, and the save writes them.</summary>
    <Fact>
    Public Sub Sanhu_VisitsDraggedOverWithTheMouse_AreSetBy산재후유선택_AndSaved()
        Connect()
        Dim site = WSREC.JinryoDir & "01"
        Exec($"CREATE TABLE IF NOT EXISTS {site}.jr202612 LIKE {site}.jr; DELETE FROM {site}.jr202612 WHERE jr_chart = 'P24B1';" &
             $"INSERT INTO {site}.jr202612 (jr_saup, jr_chart, jr_ymd, jr_dd, jr_weibgu, jr_yuhyung, jr_dc, jr_time, jr_sjhuhyu, jr_sjgubun) VALUES " &
             "('01', 'P24B1', '20261201', '01', '2', '08', '0', '0930', '0', '0'), ('01', 'P24B1', '20261207', '07', '2', '08', '0', '1000', '0', '0')," &
             "('01', 'P24B1', '20261214', '14', '2', '08', '0', '1100', '0', '0')")
        Dim host As New ComPublicStart.MainForm
        host.LoadPatient("p24", "P24B1", "20261214")
        Using f = host.OpenDutyToolsScreen("frmSanhu")
            f.Show() : Application.DoEvents()                  ' its Load lists the month's three visits
            Dim grid = Ctl(Of FarPoint.Win.Spread.FpSpread)(f, "sprSanHu").Controls.OfType(Of DataGridView).Single()
            Dim mouse = Function(r As Integer, c As Integer, clicks As Integer)
                            Dim b = grid.GetCellDisplayRectangle(c, r, False)
                            Return New MouseEventArgs(MouseButtons.Left, clicks, b.X + b.Width \ 2, b.Y + b.Height \ 2, 0)
                        End Function
            Run(grid, "OnMouseDown", mouse(0, 2, 1))             ' pressed on the first visit's date
            Run(grid, "OnMouseMove", mouse(1, 0, 0))             ' and dragged to the second visit's sequelae box
            Dim item = Function(name As String) f.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
            item("btnHuyu_1").RaiseClick()
            Answering(Sub() item("btnSave").RaiseClick(), Press("OK"))
        End Using
        Dim saved = Rows($"SELECT jr_sjhuhyu FROM {site}.jr202612 WHERE jr_chart = 'P24B1' ORDER BY jr_ymd").Rows.Cast(Of DataRow).Select(Function(x) CStr(x(0)))
        Assert.Equal({"9", "9", "0"}, saved.ToArray())
    End Sub
End Class
