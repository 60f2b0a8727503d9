Imports cspModCommon.modCommon
Partial Public Class frmElapsedRecord
    ''' <summary>
    ''' 경과기록 저장: txt_Document.Tag 0 adds a progress note (prog_gubun 'A') for the visit, otherwise the
    ''' loaded note is changed. A blank note saves nothing.
    ''' </summary>
    Public Function mSave(JR As cspCalculateStructure.clsCalculateStructure.jrRecord) As Boolean
        ' Trim makes a note of only spaces count as blank, and a blank chart number also returns
        ' False before any permission check.
        If Trim(JR.Chart) = "" OrElse Trim(txt_Document.Text) = "" Then Return False
        Dim usr As cspVarSetup.clsVarSetup.userRecord = Public_Main.mUsrR
        ' Val turns a missing Tag into 0, so nothing loaded means a new note; a Tag of "57"
        ' updates row 57.
        Dim auto As Double = Val(txt_Document.Tag & "")
        ' The flag must be exactly "1" after Trim: aInsert is checked for a new note, aUpdate for
        ' a loaded one.
        If Trim(If(auto = 0, usr.aInsert, usr.aUpdate)) <> "1" Then
            Msg(usr.Name & "님은 `" & If(auto = 0, "입력", "수정") & "`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If
        ' The room is the visit's, or the user's room under the same rule ProgressChartLoad reads by.
        Dim jinchal As String = JR.Jinchal
        ' The substituted room only reaches the INSERT, because the UPDATE never sets
        ' prog_jinchal.
        If UCase(WSREC.Setup229) <> "Y" And WSREC.PassYn = True And Trim(Public_Main.PJINCHAL) <> "" Then jinchal = Public_Main.PJINCHAL
        ' The property names of this object match the @ parameters of both statements below, so
        ' renaming one means renaming the other.
        Dim p = New With {auto, .saup = JR.Saup, .weibgu = JR.Weibgu, .chart = JR.Chart, .yuhyung = JR.Yuhyung, jinchal,
                          .ymd = Format(dt_Ymd.Value, "yyyyMMdd"), .time = Format(dt_Time.Value, "HHmmss"),
                          .progress = RTrim(txt_Document.Text), .rtf = txt_Document.Rtf, .usr = usr.ID}
        If auto = 0 Then
            ' LAST_INSERT_ID is kept in Tag, so saving again edits this note instead of inserting
            ' a second copy.
            txt_Document.Tag = DpQueryFirst(Of Long)(DbConnection,
                "INSERT INTO progressnote (prog_gubun, prog_saup, prog_weibgu, prog_chart, prog_yuhyung, prog_jinchal, prog_ymd, prog_dup, prog_time, " &
                "prog_progress, prog_rtf, prog_username, prog_etc3, prog_dc, prog_indate, prog_inuser) VALUES ('A', @saup, @weibgu, @chart, @yuhyung, @jinchal, " &
                "@ymd, 1, @time, @progress, @rtf, @usr, '0', '0', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), @usr); SELECT LAST_INSERT_ID();", p, WSREC.DBDir)
        Else
            ' Only date, time and text change, so the note keeps the visit, chart and room it was
            ' first saved with.
            DpExecute(DbConnection, "UPDATE progressnote SET prog_ymd = @ymd, prog_time = @time, prog_progress = @progress, prog_rtf = @rtf, " &
                "prog_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), prog_upuser = @usr WHERE prog_auto = @auto", p, WSREC.DBDir)
        End If
        ' The list is reloaded with JR.Jinchal, not the substituted room.
        ElapsedRecord(JR.Saup, JR.Weibgu, JR.Chart, JR.Yuhyung, JR.Jinchal, JR.Ymd)
        Return True
    End Function

    ''' <summary>경과기록 삭제: the loaded note is marked deleted (prog_dc '1'), after the user confirms.</summary>
    Public Function mDelete(JR As cspCalculateStructure.clsCalculateStructure.jrRecord) As Boolean
        Dim auto As Double = Val(txt_Document.Tag & "")
        If auto = 0 Then Return False
        Dim usr As cspVarSetup.clsVarSetup.userRecord = Public_Main.mUsrR
        If Trim(usr.aDelete) <> "1" Then
            Msg(usr.Name & "님은 `삭제`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If
        If Msg("해당 기록을 삭제하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then Return False
        ' The row is kept and only flagged, with who and when.
        DpExecute(DbConnection, "UPDATE progressnote SET prog_dc = '1', prog_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), prog_dcuser = @usr WHERE prog_auto = @auto",
                  New With {auto, .usr = usr.ID}, WSREC.DBDir)
        ' Tag goes back to 0 so the next save inserts a new note instead of updating the deleted
        ' one.
        txt_Document.Text = "" : txt_Document.Rtf = "" : txt_Document.Tag = 0
        LoadDocument.Text = "" : LoadDocument.Rtf = ""
        ElapsedRecord(JR.Saup, JR.Weibgu, JR.Chart, JR.Yuhyung, JR.Jinchal, JR.Ymd)
        Return True
    End Function
End Class
