Imports cspCalculateStructure
Imports cspModCommon

Partial Public Class frmPrescriptions
    Inherits UserControl

    Public Sub jyMinusUpdate(ojrR As clsCalculateStructure.jrRecord, ojyR As clsCalculateStructure.jyRecord, Ymd As String, Optional callFromEntry As Boolean = False)
        Dim sSql As String = ""
        Dim nSooNab As Integer = 0
        Dim sEndDate As String = ""
        Dim sYm As String = ""
        Dim nYear As Integer = 0
        Dim nMonth As Integer = 0
        Dim fYmd As String = ""
        Dim lYmd As String = ""
        Dim sJyTable As String = ""

        ' The count of days is the negation of Chongto, so a Chongto of -10 gives 10 days.
        nSooNab = 0 - ojyR.Chongto

        ' If Setup103 is numeric, it caps the day count, and 31 is a hard ceiling on top of it;
        ' otherwise the cap is 7. For example, 10 days with Setup103 = "5" becomes 5.
        If IsNumeric(cspModCommon.modCommon.WSREC.Setup103) = True Then
            If nSooNab > CInt(cspModCommon.modCommon.WSREC.Setup103) Then
                nSooNab = CInt(cspModCommon.modCommon.WSREC.Setup103)
            End If

            If nSooNab > 31 Then
                nSooNab = 31
            End If
        Else
            If nSooNab > 7 Then
                nSooNab = 7
            End If
        End If

        ' The end date is inclusive, nSooNab - 1 days after Ymd: Ymd 20240130 with 5 days gives
        ' 20240203, which spans two monthly tables.
        sEndDate = Format(DateAdd("d", nSooNab - 1, modCommon.Dtrim(Ymd)), "yyyyMMdd")
        sYm = Mid(Ymd, 1, 6)

        ' Walks each yyyyMM from Ymd's month to the end date's month. Plain string comparison
        ' works because both are fixed-width digits.
        While Trim(sYm) <= Mid(sEndDate, 1, 6)
            nYear = CInt(Mid(sYm, 1, 4))
            nMonth = CInt(Mid(sYm, 5, 2))

            ' The first month starts at Ymd and later months at "01". The last month ends at
            ' sEndDate, and other months end at "31", an upper bound for string comparison
            ' whatever the month's length.
            If Trim(sYm) = Mid(Ymd, 1, 6) Then
                fYmd = Ymd
                If Trim(sYm) = Mid(sEndDate, 1, 6) Then
                    lYmd = sEndDate
                Else
                    lYmd = sYm & "31"
                End If
            Else
                If Trim(sYm) = Mid(sEndDate, 1, 6) Then
                    fYmd = sYm & "01"
                    lYmd = sEndDate
                Else
                    fYmd = sYm & "01"
                    lYmd = sYm & "31"
                End If
            End If

            ' Uses the cjy tables only when called from entry and Setup4 is Y.
            If (callFromEntry) And
                (UCase(cspModCommon.modCommon.WSREC.Setup4) = "Y") Then
                sJyTable = "cjy" & Trim(sYm)
            Else
                sJyTable = "jy" & Trim(sYm)
            End If

            ' Errors are ignored so that a failed update for one month does not stop the later
            ' months.
            On Error Resume Next

            sSql = ""
            sSql = sSql & vbLf & "UPDATE " & sJyTable & " SET "
            sSql = sSql & vbLf & "      jy_etc16 = '1' "
            sSql = sSql & vbLf & "WHERE jy_saup = '" & ojrR.Saup & "' "
            sSql = sSql & vbLf & "  AND jy_weibgu = '" & ojrR.Weibgu & "' "
            sSql = sSql & vbLf & "  AND jy_chart = '" & ojrR.Chart & "' "
            sSql = sSql & vbLf & "  AND jy_yuhyung = '" & ojrR.Yuhyung & "' "
            ' Jinchal narrows the match only when kSetup10 is M or kSetup28 is Y for this Saup.
            If UCase(Trim(cspModCommon.modCommon.PatientSetupRecords(ojrR.Saup).kSetup10)) = "M" Or UCase(Trim(cspModCommon.modCommon.PatientSetupRecords(ojrR.Saup).kSetup28)) = "Y" Then
                sSql = sSql & vbLf & "  AND jy_jinchal = '" & ojrR.Jinchal & "' "
            End If
            sSql = sSql & vbLf & "  AND jy_ymd >= '" & fYmd & "' "
            sSql = sSql & vbLf & "  AND jy_ymd <= '" & lYmd & "' "
            sSql = sSql & vbLf & "  AND jy_yscode = '" & ojyR.ysCode & "' "
            ' Rows whose jy_dc is '1' are never marked.
            sSql = sSql & vbLf & "  AND jy_dc <> '1' "

            modCommon.My_EXECUTE(modCommon.DbConnection, sSql, DBNAME & ojrR.Saup)

            On Error GoTo 0

            ' Rolls 12 over into the next year, so 202412 becomes 202501.
            nMonth = nMonth + 1
            If nMonth > 12 Then
                nMonth = 1
                nYear = nYear + 1
            End If

            sYm = Format(nYear, "0000") & Format(nMonth, "00")
        End While

    End Sub

End Class
