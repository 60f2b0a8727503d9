Imports Xunit

''' <summary>
''' Checks that YbRepository.GetChasu returns the stored yb_chasu for a chart, date and code, and
''' Nothing when that date has no row.
''' </summary>
Public Class RepositoryTests
    <Fact>
    Public Sub YbRepository_GetChasu_ReadsTheDoseNumberOfThatDay()
        Exec("DELETE FROM yb WHERE yb_chart = 'T0000001';" &
             "INSERT INTO yb (yb_chart, yb_ymd, yb_mcode, yb_chasu) VALUES ('T0000001', '20261201', 'VAC01', '2')")
        Assert.Equal("2", YbRepository.GetChasu("T0000001", "20261201", "VAC01"))
        Assert.Null(YbRepository.GetChasu("T0000001", "20261202", "VAC01"))
    End Sub
End Class
