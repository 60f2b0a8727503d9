Imports System.Reflection
Imports Xunit
Imports cspModCommon
Imports cspCalculateStructure.clsCalculateStructure

Public Class P4HerbalTests
    Private Shared Function Count(sql As String) As Integer
        ' Connect opens DbConnection, and the first cell is converted with CInt, so the helper
        ' also reads single values such as cd_cheop; a NULL cell would throw.
        Connect()
        Return CInt(My_SELECT(DbConnection, sql, WSREC.DBDir).Rows(0)(0))
    End Function
    ''' <summary>
    ''' Fields are found by exact name among non-public instance fields; the underscore names are
    ''' the backing fields VB makes for WithEvents controls, and a name that does not match makes
    ''' GetField return Nothing, which throws on use.
    ''' </summary>
    Private Shared Sub SetFriend(o As Object, name As String, value As Object)
        o.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(o, value)
    End Sub
    Private Shared Function GetFriend(o As Object, name As String) As Object
        Return o.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
    End Function

    ''' <summary>Copying another user's template (FrmCheopGetCode's save path) gives me the header and its herbs.</summary>
    <Fact>
    Public Sub CopyTemplate_FromAnotherUser_CopiesHeaderAndHerbs()
        ' The source header, code TC1 with 20 cheop, belongs to p4from1, and its one herb row
        ' links to it through cd_auto by a SELECT.
        Exec("DELETE FROM hcheopdata WHERE cd_user IN ('p4from1', 'p4to1');" &
             "INSERT INTO hcheopdata (cd_index, cd_chcode, cd_myung, cd_user, cd_cheop) VALUES (0, 'TC1', '사물탕', 'p4from1', 20);" &
             "INSERT INTO hcheopdatalist (cdl_cdauto, cdl_code, cdl_yakje, cdl_volumn, cdl_danwi, cdl_dup) " &
             "SELECT cd_auto, 'H002', '당귀', 4, 'g', 1 FROM hcheopdata WHERE cd_user = 'p4from1'")
        Dim mine = HCheopDataRepository.GetUsersCodes().Where(Function(x) x.user = "p4from1").ToList()
        Assert.Single(mine)
        ' Copy takes the code first, then the receiving user, then the owner.
        Assert.True(HCheopDataRepository.Copy("TC1", "p4to1", "p4from1"))
        ' The copy's auto is looked up by code and receiving user, and GetRecordWithList then
        ' loads the header together with its herb list.
        Dim copied = HCheopDataRepository.GetRecordWithList(HCheopDataRepository.GetAutoInHCheopdata("TC1", "p4to1"))
        Assert.Equal("사물탕", copied.Myung)
        Assert.Equal("당귀", copied.cheopList.Single().Yakjae)
        Assert.Equal(4.0, copied.cheopList.Single().Volumn)
        ' Copying again replaces my copy: still one header for me.
        HCheopDataRepository.Delete("TC1", "p4to1", 0)
        HCheopDataRepository.Copy("TC1", "p4to1", "p4from1")
        Assert.Equal(1, Count("SELECT COUNT(*) FROM hcheopdata WHERE cd_user = 'p4to1' AND cd_chcode = 'TC1'"))
    End Sub

    ''' <summary>Copying a code that the other user does not have copies nothing.</summary>
    <Fact>
    Public Sub CopyTemplate_ThatTheOtherUserDoesNotHave_CopiesNothing()
        ' Both users are cleared, so neither has TC9.
        Exec("DELETE FROM hcheopdata WHERE cd_user IN ('p4from2', 'p4to2')")
        Assert.False(HCheopDataRepository.Copy("TC9", "p4to2", "p4from2"))
        Assert.Equal(0, Count("SELECT COUNT(*) FROM hcheopdata WHERE cd_user = 'p4to2'"))
    End Sub

    ''' <summary>Saving the herbal order of a visit twice updates its one row and rewrites its herbs.</summary>
    <Fact>
    Public Sub CheopDataSave_SecondSaveUpdatesTheSameOrder()
        Exec("DELETE FROM hcheopdata WHERE cd_chart = 'P4T00002'")
        ' Fixed Auto values on the visit and the item make both saves refer to the same order.
        Dim jr As New jrRecord With {.Auto = 9102, .Chart = "P4T00002", .Ymd = "20261214", .Saup = "01", .Yuhyung = "08", .Weibgu = "2", .Suname = "시험"}
        Dim jy As New jyRecord With {.Auto = 9202, .ysCode = "첩약-탕제실"}
        jy.cdR.chCode = "TC2" : jy.cdR.Myung = "보중익기탕" : jy.cdR.Cheop = 20 : jy.cdR.Pack = 40 : jy.cdR.Chamgo = "" : jy.cdR.OrderChamgo = "" : jy.cdR.Reason = ""
        jy.cdR.cheopList = New List(Of hCheopDataListRecord) From {New hCheopDataListRecord With {.Code = "H001", .Yakjae = "감초", .Volumn = 4, .Danwi = "g", .Dup = "1"}}
        frmCheopData.CheopDataSave(jr, jy, New ittRecord, "p4user")
        ' The second save changes the cheop count to 10 and adds a second herb; the checks expect
        ' one header with cd_index 1 and cd_cheop 10, and exactly two herb rows, so the list is
        ' rewritten and not appended.
        jy.cdR.Cheop = 10
        jy.cdR.cheopList.Add(New hCheopDataListRecord With {.Code = "H003", .Yakjae = "인삼", .Volumn = 6, .Danwi = "g", .Dup = "2"})
        frmCheopData.CheopDataSave(jr, jy, New ittRecord, "p4user")
        Assert.Equal(1, Count("SELECT COUNT(*) FROM hcheopdata WHERE cd_chart = 'P4T00002' AND cd_index = 1"))
        Assert.Equal(10, Count("SELECT cd_cheop FROM hcheopdata WHERE cd_chart = 'P4T00002'"))
        Assert.Equal(2, Count("SELECT COUNT(*) FROM hcheopdatalist JOIN hcheopdata ON cdl_cdauto = cd_auto WHERE cd_chart = 'P4T00002'"))
    End Sub

    ''' <summary>Opened for an auto-insurance visit (08), the herbal screen shows that visit type's claim code.</summary>
    <Fact>
    Public Sub CheopData_OpenedForAnAutoInsuranceVisit_ShowsItsClaimCode()
        ' The cd_index 2 row holds four different codes, so the screen's choice can be seen: for
        ' yuhyung 08 it is expected to show cd_syscode's P4Y08 and not cd_yscode's P4Y07.
        Exec("DELETE FROM hcheopdata WHERE cd_index = 2;" &
             "INSERT INTO hcheopdata (cd_index, cd_yscode, cd_syscode, cd_byscode, cd_tyscode) VALUES (2, 'P4Y07', 'P4Y08', 'P4B', 'P4T')")
        Dim jr As New jrRecord With {.Chart = "P4T00009", .Ymd = "20261214", .Saup = "01", .Yuhyung = "08", .Weibgu = "2", .Suname = "시험"}
        ' The screen is built with the user, the visit, an empty wjtRecord and ittRecord, an empty
        ' template list and an empty js array.
        Using f As New frmCheopData(New cspVarSetup.clsVarSetup.userRecord With {.ID = "p4user"}, jr, New wjtRecord, New ittRecord,
                                    New List(Of hCheopDataRecord), New jsRecord() {})
            Assert.Equal("P4Y08", f.Controls.Find("txtjYsCode", True)(0).Text)
        End Using
    End Sub

    ''' <summary>The consent screen shows the latest consent on or before the day; a withdrawn one is not shown.</summary>
    <Fact>
    Public Sub Consent_ShowsLatestConsentOnOrBeforeTheDay_NotWithdrawn()
        ' The 1 Dec consent (본인, personal data agreed, sensitive data not) is active, while the 10
        ' Dec one has hcc_dc 1; for the day 20261214 the screen is expected to show the 1 Dec
        ' answers.
        Exec("DELETE FROM herbscarconsent WHERE hcc_chart = 'P4T00003';" &
             "INSERT INTO herbscarconsent (hcc_ymd, hcc_chart, hcc_suname, hcc_개인정보동의, hcc_민감정보동의, hcc_relation, hcc_name, hcc_status, hcc_dc) VALUES " &
             "('20261201', 'P4T00003', '시험', '1', '0', '본인', '시험', '0', '0'), ('20261210', 'P4T00003', '시험', '1', '1', '모', '보호자', '1', '1')")
        Using f As New frmHerbsCarConsent
            ' Chart and day are set in private fields before firstSetting, which reads them.
            SetFriend(f, "Chart", "P4T00003") : SetFriend(f, "Ymd", "20261214")
            f.firstSetting()
            Assert.Equal("본인", CType(GetFriend(f, "_txtRelation"), Control).Text)
            Assert.True(CType(GetFriend(f, "_opt개인정보_동의"), RadioButton).Checked)
            Assert.True(CType(GetFriend(f, "_opt민감정보_동의않음"), RadioButton).Checked)
            ' Cancel is enabled when a consent is on file, unlike the new-consent case where it
            ' stays disabled.
            Assert.True(CType(GetFriend(f, "_btnCancel"), Control).Enabled)
        End Using
    End Sub

    ''' <summary>Signing again and closing the mouse signature pad without signing leaves no signature: the file of the
    ''' earlier signature is not read back.</summary>
    <Fact>
    Public Sub Consent_SigningAgainAndClosingThePadUnsigned_LeavesNoSignature()
        Exec("DELETE FROM herbscarconsent WHERE hcc_chart = 'P4T00006'")
        ' A blank 20x10 JPEG is written at BasePath\tmp\hiesign.jpg, so the earlier signature's
        ' file exists and could be read back.
        Dim signFile = IO.Path.Combine(BasePath, "tmp", "hiesign.jpg")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(signFile))
        Using b As New Drawing.Bitmap(20, 10) : b.Save(signFile, Drawing.Imaging.ImageFormat.Jpeg) : End Using
        Using f As New frmHerbsCarConsent
            SetFriend(f, "Chart", "P4T00006") : SetFriend(f, "Ymd", "20261214")
            f.firstSetting()
            Dim img = CType(GetFriend(f, "_imgSign"), PictureBox)
            img.Image = New Drawing.Bitmap(20, 10) : img.Tag = signFile      ' the earlier signature, shown
            ' The pad is closed as soon as it opens, before anything is signed.
            ClsComPublicTests.WhenOpen(Of frmHIESignForm)(Sub(d) d.Close())
            f.GetType().GetMethod("btnSign_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {Nothing, EventArgs.Empty})
            ' The picture is cleared although the earlier file is still on disk.
            Assert.Null(img.Image)
        End Using
    End Sub

    ''' <summary>With no consent on file a new one starts from the patient: not agreed, the patient signs as 본인, a
    ''' child gets the guardian fields.</summary>
    <Fact>
    Public Sub Consent_NewForChild_StartsNotAgreedWithGuardianFields()
        ' The wj row gives a birthday of 20200101, which makes the patient 6 on 20261214, under
        ' 14.
        Exec("DELETE FROM herbscarconsent WHERE hcc_chart = 'P4T00004'; DELETE FROM wj WHERE wj_chart = 'P4T00004';" &
             "INSERT INTO wj (wj_chart, wj_suname, wj_birthday, wj_tel, wj_hptel) VALUES ('P4T00004', '어린이', '20200101', '02-1', '')")
        Using f As New frmHerbsCarConsent
            SetFriend(f, "Chart", "P4T00004") : SetFriend(f, "Ymd", "20261214")
            f.firstSetting()
            Assert.Equal("본인", CType(GetFriend(f, "_txtRelation"), Control).Text)
            Assert.Equal("어린이", CType(GetFriend(f, "_txtName"), Control).Text)
            Assert.True(CType(GetFriend(f, "_grpUnder14"), Control).Enabled)
            Assert.True(CType(GetFriend(f, "_opt개인정보_동의않음"), RadioButton).Checked)
            ' Cancel stays disabled because no consent is on file.
            Assert.False(CType(GetFriend(f, "_btnCancel"), Control).Enabled)
        End Using
    End Sub

    ''' <summary>The consent list shows the consents of the period (withdrawn ones left out) for the chart asked.</summary>
    <Fact>
    Public Sub ConsentList_ShowsConsentsOfThePeriod()
        ' Only the 5 Dec row is both in the period and not withdrawn: 6 Dec has hcc_dc 1, and 15
        ' Nov falls before the start.
        Exec("DELETE FROM herbscarconsent WHERE hcc_chart = 'P4T00005';" &
             "INSERT INTO herbscarconsent (hcc_ymd, hcc_chart, hcc_suname, hcc_개인정보동의, hcc_dc, hcc_indate) VALUES " &
             "('20261205', 'P4T00005', '목록', '1', '0', '20261205093000'), ('20261206', 'P4T00005', '목록', '1', '1', ''), ('20261115', 'P4T00005', '목록', '1', '0', '')")
        Using f As New frmHerbsCarConsentList
            ' herbsCarConsentListLoad is private; it takes the start day, the end day and the
            ' chart, and returns a Boolean.
            Dim load = f.GetType().GetMethod("herbsCarConsentListLoad", BindingFlags.NonPublic Or BindingFlags.Instance)
            Assert.True(CBool(load.Invoke(f, {"20261201", "20261231", "P4T00005"})))
            Dim sheet = CType(GetFriend(f, "_sprList"), FarPoint.Win.Spread.FpSpread).ActiveSheet
            Assert.Equal(1, sheet.RowCount)
            ' The stored 20261205 is shown as 2026-12-05.
            Assert.Equal("2026-12-05", CStr(cspModComSpread.modComSpread.CellX(sheet, 0, "동의일자").Value))
        End Using
    End Sub

    ''' <summary>For a child the list's guardian column shows the guardian's own answer, not the patient's consent.</summary>
    <Fact>
    Public Sub ConsentList_ChildRow_ShowsGuardianConsent()
        ' The patient row has hcc_개인정보동의 1 while the guardian's answer is 0, so a column that
        ' showed the patient's consent would read true.
        Exec("DELETE FROM herbscarconsent WHERE hcc_chart = 'P4T00006';" &
             "INSERT INTO herbscarconsent (hcc_ymd, hcc_chart, hcc_개인정보동의, hcc_under14, hcc_guardname, hcc_법정대리인동의, hcc_dc) VALUES " &
             "('20261207', 'P4T00006', '1', '1', '보호자', '0', '0')")
        Using f As New frmHerbsCarConsentList
            Dim load = f.GetType().GetMethod("herbsCarConsentListLoad", BindingFlags.NonPublic Or BindingFlags.Instance)
            Assert.True(CBool(load.Invoke(f, {"20261201", "20261231", "P4T00006"})))
            Dim sheet = CType(GetFriend(f, "_sprList"), FarPoint.Win.Spread.FpSpread).ActiveSheet
            Assert.False(CBool(cspModComSpread.modComSpread.CellX(sheet, 0, "법정대리인동의").Value))
            Assert.Equal("보호자", CStr(cspModComSpread.modComSpread.CellX(sheet, 0, "법정대리인").Value))
        End Using
    End Sub
End Class
