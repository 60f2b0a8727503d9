Imports Xunit
Imports cspModCommon

Public Class P2ChamgoTests
    Private Shared Function Note(chart As String, ymd As String, code As String, text As String) As JcModel
        ' Dd is the day part of ymd; for example, "20261206" gives "06". Each note starts as a
        ' batch note (Spgubun "1") by user u1.
        Return New JcModel With {.Saup = "01", .Weibgu = "1", .Chart = chart, .Yuhyung = "11", .Jinchal = "D1", .Ymd = ymd,
                                 .Dd = Right(ymd, 2), .Chgubun = "1", .Spgubun = "1", .Spcode = code, .Chamgo = text, .Username = "u1"}
    End Function

    ''' <summary>A fresh month table of notes in the site database, without the chart's rows.</summary>
    Private Shared Sub NewMonth(chart As String)
        Db.Connect()
        Dim t = $"`{WSREC.JinryoDir}01`.jc202612"
        ' Creates the site's December table from jc if it is absent, then clears only this chart's
        ' rows.
        Exec($"CREATE TABLE IF NOT EXISTS {t} LIKE jc; DELETE FROM {t} WHERE jc_chart = '{chart}'")
    End Sub

    <Fact>
    Public Sub JcRepository_SavedNotesOfAMonthReadBackForThePatient()
        NewMonth("P2T0001")
        Dim repo As New JcRepository("01")
        Dim jc = Note("P2T0001", "20261205", "MT056", "혈압 140/90")
        ' With True on an empty day the note takes place 1, which is the Dup read back after
        ' saving.
        repo.SetJcModelDataBySetting(jc, True)
        repo.Save(jc)
        Dim list = repo.GetMChamgos("20261201", "20261231", "P2T0001", "1", "11", "", False)
        Assert.Single(list)
        Assert.Equal("MT056", list(0).Spcode)
        Assert.Equal("혈압 140/90", list(0).Chamgo)
        Assert.Equal(1, list(0).Dup)
    End Sub

    <Fact>
    Public Sub JcRepository_AddingTakesTheNextPlaceOfTheDay_ReplacingTakesThePlaceOfTheSameCode()
        NewMonth("P2T0002")
        Dim repo As New JcRepository("01")
        Dim first = Note("P2T0002", "20261206", "MT056", "a")
        repo.SetJcModelDataBySetting(first, True) : repo.Save(first)
        Dim added = Note("P2T0002", "20261206", "MT057", "b")
        repo.SetJcModelDataBySetting(added, True)
        ' This note is not saved, so it only reserves place 2 after MT056 at 1.
        Assert.Equal(2, added.Dup)
        Dim replaced = Note("P2T0002", "20261206", "MT056", "c")
        ' False with a code already saved that day takes that code's place, so the save overwrites
        ' MT056 instead of adding a note.
        repo.SetJcModelDataBySetting(replaced, False)
        Assert.Equal(1, replaced.Dup)
        repo.Save(replaced)
        Assert.Equal("c", repo.GetMChamgos("20261206", "20261206", "P2T0002", "1", "11", "", False).Single().Chamgo)
        Dim newCode = Note("P2T0002", "20261206", "MT058", "e")
        repo.SetJcModelDataBySetting(newCode, False)
        ' A new code still gets place 2, since the unsaved MT057 was never written.
        Assert.Equal(2, newCode.Dup)
        ' Batch notes only unless all kinds are asked for; the last day alone when asked.
        Dim other = Note("P2T0002", "20261207", "MT001", "d") : other.Spgubun = "2"
        repo.SetJcModelDataBySetting(other, True) : repo.Save(other)
        ' The 20261207 note has Spgubun 2, so only the MT056 note counts here.
        Assert.Single(repo.GetMChamgos("20261201", "20261231", "P2T0002", "1", "11", "", False))
        Assert.Equal("20261207", repo.GetMChamgos("20261201", "20261231", "P2T0002", "1", "11", "", True, True).Single().Ymd)
    End Sub
End Class
