' Saves one day's vital-sign grid for the current admission. VsSave checks permission, then turns
' each grid row with a time into a vitalSignRecord. It stamps each record with admission fields
' and passes it to VsTableInsert, after optional schedule and overnight-stay warnings for new
' rows. Once at least one row has been passed on, it adds a nursing record from the final record
' and requests certification. On success, VitalSignCertUpdate sets vs_etc5 to '2' on that chart's
' rows for the day whose vs_dc is not '1'. Every column name read here must exist in the grid.
Option Strict Off
Option Explicit On


Imports pelnodexModCommon
Imports pelnodexVarSetup.clsVarSetup
Imports pelnodexModCommon.modCommon
Imports FarPoint.Win.Spread
Imports pelnodexModComRecord.modEMRWardRecord
Imports Newtonsoft.Json
Imports FarPoint.Win.Spread.CellType
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports MySql.Data.MySqlClient

Partial Public Class frmVital
    Inherits System.Windows.Forms.UserControl

#Region "바이탈 사인 데이터 입력"
    ''' <summary>
    ''' Returns False only when permission fails or the user answers No before any row was passed
    ''' on. Otherwise it returns True, including when every row is skipped for a blank time. Ymd
    ''' becomes the vs_ymd-style date on every record.
    ''' </summary>
    Private Function VsSave(ByVal Ymd As String) As Boolean
        Dim I As Integer
        Dim r As New vitalSignRecord
        Dim isOK As Boolean = False
        Dim checkMsg As String = ""
        '권한체크
        If Not clsCert.Permission(_currentUser) Then Return False

        With sprVital.Sheets(0)
            For I = 0 To .RowCount - 1
                ' A new record per row keeps values from the previous row from leaking into this
                ' one.
                r = New vitalSignRecord

                '선택
                r.Etc3 = IIf(CBool(.Cells(I, .Columns("C").Index).Value) = True, "1", "0")
                '시간
                r.Time = Replace(Trim(.Cells(I, .Columns("시간").Index).Text), ":", "")
                ' Colons are stripped first, so "09:30" is stored as "0930". A row whose time is
                ' blank is skipped entirely and never saved.
                If Trim(r.Time) = "" Then Continue For
                '인계자
                r.Nurse = Trim(.Cells(I, .Columns("담당자").Index).Value)
                ' A blank nurse falls back to the current user's name, just as a blank Username
                ' falls back to the user's ID below.
                If Trim(r.Nurse) = "" Then r.Nurse = _currentUser.Name
                '혈압고
                r.Hulap2 = Trim(.Cells(I, .Columns("혈압고").Index).Value)
                '혈압저
                r.Hulap1 = Trim(.Cells(I, .Columns("혈압저").Index).Value)
                '맥박
                r.Maekbak = Trim(.Cells(I, .Columns("맥박").Index).Value)
                '호흡
                r.Hohup = Trim(.Cells(I, .Columns("호흡").Index).Value)
                '체온
                r.Cheon = Trim(.Cells(I, .Columns("체온").Index).Value)
                '체중
                r.Weight = Trim(.Cells(I, .Columns("체중").Index).Value)
                '신장
                r.Height = Trim(.Cells(I, .Columns("신장").Index).Value)
                'BMI
                r.Bmi = Trim(.Cells(I, .Columns("BMI").Index).Value)
                'Glucose
                r.Glucose = Trim(.Cells(I, .Columns("BST").Index).Value)
                'SPO2
                r.SPO2 = Trim(.Cells(I, .Columns("SPO2").Index).Value)
                'InTake
                r.inTake = Trim(.Cells(I, .Columns("InTake").Index).Value)
                'Urine
                r.Urine = Trim(.Cells(I, .Columns("Urine").Index).Value)
                'Stools
                r.Stools = Trim(.Cells(I, .Columns("Stools").Index).Value)
                'Total Fluids
                r.Fluids = Trim(.Cells(I, .Columns("Total Fluids").Index).Value)
                'Blood
                r.Blood = Trim(.Cells(I, .Columns("Blood").Index).Value)
                'Aspiration
                r.Aspiration = Trim(.Cells(I, .Columns("Aspiration").Index).Value)
                'Drainage
                r.Drainage = Trim(.Cells(I, .Columns("Drainage").Index).Value)
                'Vomitus
                r.Vomitus = Trim(.Cells(I, .Columns("Vomitus").Index).Value)
                '비고
                r.Etc4 = Trim(.Cells(I, .Columns("비고").Index).Value)
                'USERNAME
                r.USERNAME = Trim(.Cells(I, .Columns("Username").Index).Value)
                If Trim(r.USERNAME) = "" Then r.USERNAME = _currentUser.ID
                'Auto
                r.Auto = 0
                ' A blank or non-numeric Auto leaves 0, and 0 is what marks the row as new further
                ' down.
                If IsNumeric(.Cells(I, .Columns("Auto").Index).Value) Then r.Auto = CDec(.Cells(I, .Columns("Auto").Index).Value)
                If Trim(.Cells(I, .Columns("입력일시").Index).Value) <> "" Then
                    ' The grid shows the timestamp as "yyyy-MM-dd HH:mm:ss" and the record stores
                    ' it as yyyyMMddHHmmss. Text in any other shape makes ParseExact throw.
                    r.InDate = Date.ParseExact(Trim(.Cells(I, .Columns("입력일시").Index).Value), "yyyy-MM-dd HH:mm:ss", Nothing).ToString("yyyyMMddHHmmss")
                Else
                    r.InDate = Trim(.Cells(I, .Columns("입력일시").Index).Value)
                End If
                '일괄
                r.Etc1 = Trim(.Cells(I, .Columns("일괄").Index).Value)
                '입력일시
                If r.Auto = 0 Then
                    ' New rows always take the server time as their entry time, discarding any
                    ' grid value. Existing rows keep their stored entry time, filling in server
                    ' time only if it is blank, and also record who changed them and when.
                    r.InDate = ServerTimeSeek()
                Else
                    If Trim(r.InDate) = "" Then r.InDate = ServerTimeSeek()
                    '변경자 ID
                    r.upUser = _currentUser.ID
                    '변경일시
                    r.Update = ServerTimeSeek()
                End If

                r.Saup = _admission.Saup
                r.Chart = _admission.Chart
                r.Ibymd = _admission.Ibymd
                r.FIbymd = _admission.Fymd
                ' When the admission has no Fymd, the admission date Ibymd is used in its place.
                If Trim(r.Fibymd) = "" Then r.Fibymd = r.Ibymd
                r.Ymd = Ymd
                r.Yuhyung = _admission.Yuhyung
                r.bsCode = _admission.bsCode
                r.Jinchal = _admission.Jinchal
                r.Suname = _admission.Suname
                r.Jumin = _admission.Jumin

                ' The schedule and overnight-stay warnings apply only to new rows and only when
                ' Setup153 is "Y". Answering No stops the loop; rows inserted earlier in the
                ' loop still get the nursing record and certification, and if none were inserted
                ' False is returned.
                If UCase(WSREC.Setup153) = "Y" And r.Auto = 0 Then
                    ' The check fills checkMsg, and that text is shown to the user in the prompt.
                    If ptScheduleCheck(r.Chart, r.Ymd, r.Time, checkMsg) Then
                        If Msg(r.Suname + "님은 " + checkMsg + vbCrLf + vbCrLf + "그래도 계속하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = Windows.Forms.DialogResult.No Then
                            If isOK Then Exit For
                            Return False
                        End If
                    End If
                    If stayOverCheck(r.Chart, Ymd, r.Time, checkMsg) Then
                        If Msg(r.Suname + "님은 " + checkMsg + vbCrLf + vbCrLf + "그래도 계속하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = Windows.Forms.DialogResult.No Then
                            If isOK Then Exit For
                            Return False
                        End If
                    End If
                End If

                ' Set only after the warnings are passed. So isOK means at least one row has
                ' reached VsTableInsert.
                isOK = True

                VsTableInsert(r, EMRSignAuto)
            Next

            ' At this point r is the record built for the grid's final row, which may be a row
            ' that was skipped for a blank time. Its admission fields are refreshed, and Sex and
            ' Nai are added, before it is handed to nstprAddFromVs.
            If isOK Then
                r.Saup = _admission.Saup
                r.Chart = _admission.Chart
                r.Ibymd = _admission.Ibymd
                r.FIbymd = _admission.Fymd
                If Trim(r.Fibymd) = "" Then r.Fibymd = r.Ibymd
                r.Ymd = Ymd
                r.Yuhyung = _admission.Yuhyung
                r.bsCode = _admission.bsCode
                r.Jinchal = _admission.Jinchal
                r.Suname = _admission.Suname
                r.Jumin = _admission.Jumin
                r.Sex = _admission.Sex
                r.Nai = _admission.Nai

                nstprAddFromVs(r, _currentUser.ID)

                ' The vs rows are marked only when RequestE returns True. Otherwise the save still
                ' returns True.
                If clsCert.RequestE(_currentUser, SaveLogKind.TorT, RequestKind.vs, New Cert.RequestKey(r.Chart, r.Ymd), Nothing, Nothing) Then
                    VitalSignCertUpdate(r.Chart, r.Ymd)
                End If
            End If
            Return True

        End With
    End Function

    ''' <summary>
    ''' Marks every vs row for the chart and date as certified by setting vs_etc5 to '2'. Rows with
    ''' vs_dc '1' are left unchanged.
    ''' </summary>
    Private Sub VitalSignCertUpdate(ByVal chart As String, ByVal ymd As String)
        Dim sWhere As String
        Dim s As String
        ' Both values are escaped, and a Nothing value becomes an empty string. This same
        ' condition text is also written to the save log.
        sWhere =
            vbCrLf + "AND vs_chart = '" + MySqlHelper.EscapeString(If(chart, "")) + "'" +
            vbCrLf + "AND vs_ymd = '" + MySqlHelper.EscapeString(If(ymd, "")) + "'" +
            vbCrLf + "AND vs_dc <> '1'"
        s = vbCrLf + "UPDATE vs SET " +
                vbCrLf + "  vs_etc5 = '2'" +
                vbCrLf + "WHERE 1=1" + vbCrLf + sWhere + " "
        Call My_EXECUTE(DbConnection, s, WSREC.DBDir)
        ' The log entry records an update on table vs by the current user, with the WHERE
        ' condition used.
        CsLog.Save(modCommon.WSREC.DBDir, "vs", SaveLogKind.U, _currentUser.ID, sWhere)
    End Sub

#End Region

End Class
