Option Strict Off
Option Explicit On

Imports cspCalculateStructure
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread

Partial Public Class frmPrescriptions
    Inherits UserControl

    ''' <summary>
    ''' Saves the visit's order lines of 진료내역: the lines go through jySave (jy/ji/sy/ch/la tables of the month), then
    ''' the visit head (MasterSave) unless JrNotUpate, and the day's history.
    ''' </summary>
    Public Overloads Function JrSave(ByRef durClient As HiraDur.IHIRAClient,
                            ByRef durPres As HiraDur.IHIRAPrescription,
                            ByRef durRltSet As HiraDur.IHIRAResultSet,
                            ByRef Jr As clsCalculateStructure.jrRecord,
                            dto As JrSaveDto) As Boolean
        If Not ValidSaveRxSkcode() Then Return False
        Dim m = Mid(dto.Ymd, 1, 6)
        Dim sv = PrescriptionSpread.Sheets("진료내역")
        Dim lines As New List(Of jyRecord)
        For r = 0 To sv.GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
            If Trim(CellX(sv, r, "코드").Value & "") = "" Then Continue For
            ' A saved line that the line delete hid with DC "1" is deleted (jy_dc '1'), not saved again.
            If Trim(CellX(sv, r, "DC").Value & "") = "1" Then DeletedCode(dto.Ymd, Jr, r) : Continue For
            Dim jy = GetJyByRow(r)
            ' A herbal decoction line carries the prescription InputCheop keeps on its 첩 cell; a new line is ordered on the day saved.
            If TypeOf CellX(sv, r, "첩").Tag Is hCheopDataRecord Then jy.cdR = CType(CellX(sv, r, "첩").Tag, hCheopDataRecord)
            If Trim(jy.OrderDay) = "" Then jy.OrderDay = dto.Ymd
            lines.Add(jy)
        Next
        Dim ojrsR As New modDataSeek.jinryoRecords With {
            .jrR = Jr, .jyR = lines.ToArray(),
            .jrTbl = JRTABLE & m, .jyTbl = JYTABLE & m, .jiTbl = "ji" & m, .syTbl = "sy" & m,
            .chTbl = If(Hanbang, "hch", "ch") & m, .laTbl = "la" & m}
        If Not jySave(ojrsR, dto.Ymd, dto.SaveGubun, "", Nothing, dto.JdTabTag) Then Return False
        Jr = ojrsR.jrR
        If Not dto.JrNotUpate Then MasterSave(Jr, dto.WjChamgoIndex)
        HistorySave(Jr, ojrsR.jyR, dto.Js, _currentUser, dto.Ymd, 0)
        Return True
    End Function

    ''' <summary>The unit price, amount and points of a line for its kind (Gu), from the price list of the visit day.</summary>
    Private Function dangaCalc(ysCode As String, Gu As String, Ilto As Double, Chongto As Integer, Gasan As String) As DangaStruct
        Dim t = My_SELECT(DbConnection, $"SELECT jk_bodanga, jk_jbdanga, jk_ildanga FROM {If(Hanbang, "hjk", "jk")} WHERE jk_code = '{MySql.Data.MySqlClient.MySqlHelper.EscapeString(ysCode & "")}' AND jk_ymd <= '{CurrentRecord.Ymd}' ORDER BY jk_ymd DESC LIMIT 1", WSREC.DBDir)
        If t.Rows.Count = 0 Then Return New DangaStruct(0, 0, 0)
        Dim ysDanga = modPublic.GetDanga(CurrentRecord.Yuhyung, Gu, t.Rows(0)("jk_bodanga") & "", t.Rows(0)("jk_jbdanga") & "", t.Rows(0)("jk_ildanga") & "")
        Dim inDanga = ysDanga * (1 + Val(Gasan) / 100)
        Return New DangaStruct(inDanga, Math.Round(inDanga * Ilto * Chongto), ysDanga)
    End Function

    ''' <summary>Puts the doctor's licence number of the visit on the selected lines (or the active one) that need it.</summary>
    Private Sub LicenseConv()
        Dim sv = PrescriptionSpread.Sheets("진료내역")
        Dim doctorName As String = "", meonheo As String = ""
        GetDocNameMeonheo(doctorName, meonheo)
        Dim rows As New List(Of Integer)
        If IsBlockedSpread(PrescriptionSpread, 0) Then
            rows.AddRange(Get_BlockedRowList(sv))
        Else
            rows.Add(sv.ActiveRowIndex)
        End If
        For Each r In rows
            If r < 0 OrElse Trim(CellX(sv, r, "코드").Value & "") = "" Then Continue For
            If MeonheoShow(CurrentRecord.Ymd, Trim(CellX(sv, r, "항").Value & ""), Trim(CellX(sv, r, "목").Value & ""), Trim(CellX(sv, r, "G").Value & "")) Then
                CellX(sv, r, "면허번호").Value = meonheo
            End If
        Next
    End Sub

    ''' <summary>The prescription label printed on the roll printer through the Windows printer (RollPrt).</summary>
    Private Sub RollPrintObject(Roll() As RollJy, ByVal Gyobu As String, ByVal Weibgu As String, ByVal Yuhyung As String, ByVal Ilyun As Integer,
                                ByVal Dup As Integer, ByVal Sunbun As String, ByVal DoctorName As String, ByVal Meonheo As String, ByVal Naimsg As String, ByVal Chojae As String)
        Dim oLine As New List(Of String) From {
            $"진료일자 : {sFormat(CurrentRecord.Ymd, "0000년 00월 00일")} {Weibgu}",
            $"주 치 의 : {DoctorName}   면허번호 : {Meonheo}",
            $"차트번호 : {CurrentRecord.Chart} {Yuhyung}   수진자명 : {Trim(OrderData.Suname)}",
            $"나    이 : {Naimsg}   초 재 진 : {Chojae}",
            $"순    번 : {Sunbun}   교부번호 : {Gyobu}", ""}
        Dim oneHCode = ""
        For i = 1 To UBound(Roll)
            If Trim(Roll(i).hCode) = "" Then Continue For
            If Trim(Roll(i).hCode) <> oneHCode Then oLine.Add(HCodeStr(Roll(i).hCode)) : oneHCode = Trim(Roll(i).hCode)
            oLine.Add($"{Trim(Roll(i).Code)} {HLeft(Trim(Roll(i).Myung), 27, False)} {Trim(Roll(i).Ilto)} {Trim(Roll(i).Haesu)} {Trim(Roll(i).Chongto)} {Trim(Roll(i).Yongbup)}")
        Next
        oLine.Add($"수납금액: {Format(GetSunapKumak(), "#,###,###,##0")}")
        DirectPrint(GetPrintName(Trim(WSREC.RollPrt), True), oLine)
        Call ReplaceInroll(Ilyun, Dup)
    End Sub
End Class
