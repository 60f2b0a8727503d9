Imports Xunit
Imports ComPublic

Public Class P5CodeSearchTests
    <Fact>
    Public Sub YsColorRepository_ReadsTheRoomsMarks_SkipsWhiteAndBlack_FallsBackToShared()
        Exec("DELETE FROM yscolor WHERE yc_code LIKE 'P5T%';" &
             "INSERT INTO yscolor (yc_code, yc_color, yc_jinchal) VALUES ('P5T01', 'FF', '07'), ('P5T02', 'FFFFFF', '07'), ('P5T03', '0', '07'), ('P5T04', 'FF00', '00')")
        Dim room = YsColorRepository.GetDictOfColor("07", False)
        Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb(), room("P5T01").ToArgb())
        Assert.False(room.ContainsKey("P5T02"))
        Assert.False(room.ContainsKey("P5T03"))
        Assert.False(room.ContainsKey("P5T04"))
        Assert.True(YsColorRepository.GetDictOfColor("", False).ContainsKey("P5T04"))
    End Sub
End Class
