' Saves the code grid of frmSkCodes for one record JR. NewJsSave reads the non-empty SkSpread rows
' into a 1-based JS array through NewGetJsRecord, deletes hidden rows through JsDelete, then
' inserts or updates each entry through NewJsReplace and logs it with CsLog.SaveJ. JsCompare
' compares an existing entry with its newest jslog row to choose the log kind. JR.Weibgu,
' WSREC.Setup176 and JR.Ymd select one of two modes, which decide whether entries are sorted and
' how often jrAutoSeek supplies the key k.
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModels
Imports DevComponents.DotNetBar.SuperGrid
Imports cspModComSpread
Imports DevComponents.DotNetBar.SuperGrid.Style
Imports cspModCommon
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports System.Data.SqlClient
Imports FarPoint.Win

Partial Public Class frmSkCodes
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' JR is ByRef because jrEtc10 may be set below. JS is replaced by a new array that the caller
    ''' receives.
    ''' </summary>
    Public Sub NewJsSave(ByRef JR As jrRecord, it As ittRecord, wj As wjtRecord, ByRef JS() As jsRecord, UserID As String)
        Dim i As Integer, j As Integer, k As Double
        Dim cnt As Integer
        Dim JSTEMP As jsRecord
        Dim JRTEMP As String = ""
        ' Slot 0 stays unused, so JS(1) is the first kept entry and UBound(JS) equals the number
        ' of kept rows. With an empty grid the later loops do not run.
        ReDim JS(0)
        For i = 0 To SkSpread.Sheets(0).GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            Dim jsItem As jsRecord = NewGetJsRecord(i, JR, k)
            ' Records with a blank skCode are dropped, so JS indices need not match grid row
            ' numbers.
            If jsItem.skCode <> "" Then
                cnt = cnt + 1
                ReDim Preserve JS(cnt)
                JS(cnt) = jsItem
            End If
        Next
        ' The sort is skipped when Weibgu is "2" and either Setup176 is "Y" or JR.Ymd is at or
        ' after the cutoff, because that mode stamps every entry with JR.Ymd anyway. Otherwise
        ' entries are sorted ascending by the Symd text, so equal dates and months sit together,
        ' which the grouping in the save loop relies on.
        If Not (Trim(JR.Weibgu) = "2" And (UCase(WSREC.Setup176) = "Y" Or Trim(JR.Ymd) >= "20130701")) Then
            For i = 1 To UBound(JS) - 1
                For j = i + 1 To UBound(JS)
                    If JS(i).Symd > JS(j).Symd Then
                        JSTEMP = JS(i)
                        JS(i) = JS(j)
                        JS(j) = JSTEMP
                    End If
                Next
            Next
        End If

        Dim tbname As String = JSTABLE
        ''------------------------------------------------------------------------------------------
        Dim tmpJSSymd As String = ""
        ' The else branch covers the Weibgu "2" mode and any other Weibgu value. It looks up k
        ' once from JR.Ymd; the Weibgu "2" mode keeps that k for every entry.
        If (Trim(JR.Weibgu) = "1" Or (Trim(JR.Weibgu) = "2" And Not (UCase(WSREC.Setup176) = "Y" Or Trim(JR.Ymd) >= "20130701"))) Then
            Dim currsymd = Format(Date.Now, "yyyyMMdd")
            If Trim(JR.Weibgu) = "1" Then
                If UCase(Microsoft.VisualBasic.Left(Trim(WSREC.Setup42), 1)) = "Y" Then
                    If Trim(it.Chungymd) = "" Then
                    Else
                    End If
                Else
                    If Trim(it.Ibymd) = "" Then
                    Else
                    End If
                End If
                If Trim(it.Teymd) = "" Then
                    tmpJSSymd = JR.Ymd
                Else
                    tmpJSSymd = it.Teymd
                End If
                ' A non-blank date from tewonDateSeek that is earlier than the chosen one replaces
                ' it. The yyyyMMdd strings compare correctly as text.
                Dim tmpymd As String = tewonDateSeek(it.Chart, it.Ibymd)
                If Trim(tmpymd) <> "" And Trim(tmpJSSymd) > Trim(tmpymd) Then
                    tmpJSSymd = tmpymd
                End If
                ' When the month is later than the current month, the day part is forced to "31".
                If Microsoft.VisualBasic.Left(tmpJSSymd, 6) > Microsoft.VisualBasic.Left(currsymd, 6) Then
                    tmpJSSymd = Microsoft.VisualBasic.Left(tmpJSSymd, 6) & "31"
                End If
            ElseIf (UCase(WSREC.Setup176) = "Y" Or Trim(JR.Ymd) >= "20130701") Then
                tmpJSSymd = JR.Ymd
            Else
                tmpJSSymd = Microsoft.VisualBasic.Left(JR.Ymd, 6) & "01"
                tmpJSSymd = Microsoft.VisualBasic.Left(JR.Ymd, 6) & "31"
            End If
        Else
            k = jrAutoSeek(DBNAME, JRTEMP, JR.Saup, JR.Weibgu, JR.Chart, JR.Yuhyung, JR.Jinchal, JR.Ymd, "", "", "", "", "", "", JR.bohunGubun, "", "", Nothing, Nothing)
        End If

        '------------------------------------------------------------------------------------------
        Dim lastSym As String = ""
        Dim lastkey As String = ""
        Dim idx As Integer = 1


        'DELETE 데이터
        With SkSpread.Sheets(0)
            ' Hidden grid rows are the entries to remove, each identified by its jsauto cell
            ' value.
            For Idx1 = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                If .Rows(Idx1).Visible = False Then
                    Dim gubun As Double = CDbl(.CellX(Idx1, "jsauto").Value)
                    Dim log As String = EnumList.SaveLog.ConvertToString(SaveLogKind.삭제)
                    ' The delete log is written before JsDelete runs, while a row matching the
                    ' js_auto filter still exists.
                    CsLog.SaveJ(DBNAME + JR.Saup, tbname, "js", log, UserID, $" AND js_auto = {gubun}")
                    JsDelete(gubun)
                End If
            Next
        End With

        '------------------------------------------------------------------------------------------
        For Idx1 = 1 To UBound(JS)
            With JS(Idx1)
                If Trim(.skCode) = "" Then GoTo NextIdx1

                ' In the Weibgu "2" mode every entry is saved under JR.Ymd with the k found before
                ' the loop, and idx keeps counting up from 1.
                If Trim(JR.Weibgu) = "2" And (UCase(WSREC.Setup176) = "Y" Or Trim(JR.Ymd) >= "20130701") Then
                    tbname = JSTABLE
                    JRTEMP = JRTABLE & Microsoft.VisualBasic.Left(.Symd, 6)
                    .Symd = JR.Ymd
                Else
                    ' Otherwise JRTEMP is rebuilt when the yyyyMM part of Symd changes. k is
                    ' looked up again whenever the full Symd changes, and idx restarts at 0, so
                    ' Symd values A, A, B give idx 0, 1, 0.
                    If Trim(lastkey) <> Microsoft.VisualBasic.Left(.Symd, 6) Then
                        tbname = JSTABLE
                        JRTEMP = JRTABLE & Microsoft.VisualBasic.Left(.Symd, 6)
                        lastkey = Microsoft.VisualBasic.Left(.Symd, 6)
                    End If
                    If Trim(lastSym) <> Trim(.Symd) Then
                        idx = 0
                        k = jrAutoSeek(DBNAME, JRTEMP, JR.Saup, JR.Weibgu, JR.Chart, JR.Yuhyung, JR.Jinchal, .Symd, "", "", "", "", "", "", JR.bohunGubun, "", "", Nothing, Nothing)
                        lastSym = Trim(.Symd)
                    End If
                End If

                Dim mjsauto = .jsAuto
                Dim gubun As String = ""
                Dim writeLog As Boolean = True
                ' A jsAuto of 0 means no stored row exists yet, so NewJsReplace is told to insert.
                ' Its return value is the js_auto used in the log filter.
                If mjsauto = 0 Then
                    mjsauto = NewJsReplace(tbname, k, JR, JS(Idx1), JS(Idx1).Symd, JS(Idx1).Jinchal, idx, True)
                Else
                    mjsauto = NewJsReplace(tbname, k, JR, JS(Idx1), JS(Idx1).Symd, JS(Idx1).Jinchal, idx, False)
                End If

                ' The log kind uses the jsAuto from before the save. New entries log as new, while
                ' existing ones ask JsCompare; when JsCompare returns neither "A" nor "U", no log
                ' is written.
                If JS(Idx1).jsAuto = 0 Then
                    gubun = EnumList.SaveLog.ConvertToString(SaveLogKind.신규)
                Else
                    Dim text = JsCompare(JS(Idx1).jsAuto, JS(Idx1))
                    Select Case text
                        Case "A" : gubun = EnumList.SaveLog.ConvertToString(SaveLogKind.신규)
                        Case "U" : gubun = EnumList.SaveLog.ConvertToString(SaveLogKind.변경)
                        Case Else : writeLog = False
                    End Select
                End If
                If writeLog Then
                    CsLog.SaveJ(DBNAME + JR.Saup, tbname, "js", gubun, UserID, $" AND js_auto = {mjsauto}")
                End If


                ' Only when YoungsuPrtProg starts with "Y" and both Js8 and Js9 are filled does a
                ' Js8 of "01", "02", "03" or "04" set JR.jrEtc10 and save the entry through
                ' InfectList.Save.
                If UCase(Microsoft.VisualBasic.Left(WSREC.YoungsuPrtProg, 1)) = "Y" Then
                    If Not Trim(.Js8) = "" And Not Trim(.Js9) = "" Then
                        Dim sSanghae$
                        sSanghae = Trim(.Js8)
                        If sSanghae = "01" OrElse sSanghae = "02" OrElse sSanghae = "03" OrElse sSanghae = "04" Then
                            JR.jrEtc10 = "Y"

                            InfectList.Save(Me.Public_Main.mUsrR, JR, wj, JS(Idx1))

                        End If
                    End If
                End If
            End With
' Skipped entries jump here as well, so idx advances even for an entry that was not saved.
NextIdx1:
            idx = idx + 1
        Next
    End Sub
    ''' <summary>
    ''' Returns "A" when jslog has no row for jsAuto, "U" when a non-blank field of JS differs from
    ''' the newest logged row, and Nothing otherwise.
    ''' </summary>
    Public Function JsCompare(jsAuto As Double, JS As jsRecord) As String
        Dim sqlstr As String

        Dim jst As New jsRecord
        ' Only the most recent log entry for this js_auto is read, from the database picked by
        ' CurrentJrRecord.Saup.
        sqlstr = $" SELECT * FROM jslog WHERE js_auto = {jsAuto} ORDER BY js_indate DESC LIMIT 1 "
        Dim dt As DataTable = My_SELECT(modCommon.DbConnection, sqlstr, DBNAME + CurrentJrRecord.Saup)
        If dt.Rows.Count = 0 Then
            Return "A"
        Else
            ' Only the listed columns are copied. Any other jsRecord field keeps its default in
            ' jst, so a non-blank value in that field of JS counts as a difference.
            jst.skCode = Trim(dt.Rows(0)("js_skcode") & "")
            jst.Etc4 = Trim(dt.Rows(0)("js_etc4") & "")
            jst.Part = Trim(dt.Rows(0)("js_part") & "")
            jst.Kwamok = Trim(dt.Rows(0)("js_kwamok") & "")
            jst.Symd = Trim(dt.Rows(0)("js_symd") & "")
            jst.Result = Trim(dt.Rows(0)("js_result") & "")
            jst.Sanghae = Trim(dt.Rows(0)("js_sanghae") & "")
            jst.SpecialCode = Trim(dt.Rows(0)("js_specialcode") & "")
            jst.Js1 = Trim(dt.Rows(0)("js_etc1") & "")
            jst.Js2 = Trim(dt.Rows(0)("js_etc2") & "")
            jst.Jinchal = Trim(dt.Rows(0)("js_jinchal") & "")
            jst.Js3 = Trim(dt.Rows(0)("js_dockind") & "")
            jst.Js4 = Trim(dt.Rows(0)("js_docmeonheo") & "")
            jst.Js8 = Trim(dt.Rows(0)("js_etc8") & "")
            jst.Js9 = Trim(dt.Rows(0)("js_etc9") & "")
            jst.Js10 = Trim(dt.Rows(0)("js_etc10") & "")
            jst.Etc5 = Trim(dt.Rows(0)("js_etc5") & "")
            jst.Etc6 = Trim(dt.Rows(0)("js_etc6") & "")
            jst.jsAuto = CDbl(dt.Rows(0)("js_auto"))
            ' Each public field except inDate is compared as trimmed text. Fields blank in JS are
            ' not compared, so clearing a value alone never yields "U". A numeric 0 becomes "0",
            ' which is non-blank and is compared.
            Dim fields = GetType(jsRecord).GetFields()
            For Each field In fields
                Dim value As Object = Trim(field.GetValue(JS) & "")
                If String.Equals(field.Name, NameOf(JS.inDate), StringComparison.OrdinalIgnoreCase) Then Continue For
                If value IsNot Nothing AndAlso value <> "" Then
                    Dim jValue As Object = Trim(field.GetValue(jst) & "")
                    If Not Object.Equals(value, jValue) Then
                        Return "U"
                    End If
                End If
            Next
        End If
        Return Nothing
    End Function

End Class
