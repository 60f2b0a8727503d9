' Builds and saves one patient's assessment: builder functions each append nsDRGRecord entries to
' a shared array, reading the spread grid, the bowel and bladder check pairs or the criterion
' check and text boxes, and also build a readable summary through a ByRef Message string.
' KibonSave runs the builders in a fixed order over one running index, adds a memo record, then
' writes the array to the nsdrg table under the fixed date key 99991231 for the current chart,
' after deleting that chart's earlier rows for the key. Patient fields are read from
' Public_Main.Gan and the user from Public_Main.mUsrR on every access, and the form is cleared
' once the save ends.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports DevComponents.DotNetBar.Controls
Imports cspModCommon
Imports cspModComSpread
Partial Public Class InspectionForm
    Inherits System.Windows.Forms.UserControl

    Public WithEvents btnSave As DevComponents.DotNetBar.ButtonX

    ''' <summary>
    ''' Gan is typed Object, so under Option Strict Off members such as Chart and Suname are
    ''' resolved at run time, and each read returns whatever patient Public_Main holds at that
    ''' moment.
    ''' </summary>
    Private ReadOnly Property Gan As Object
        Get
            Return Public_Main.Gan
        End Get
    End Property
    Private ReadOnly Property mUsrR As cspVarSetup.clsVarSetup.userRecord
        Get
            Return Public_Main.mUsrR
        End Get
    End Property

    ''' <summary>
    ''' Converts any value to text and escapes it with MySqlHelper.EscapeString so it can sit inside
    ''' a single-quoted SQL literal in the statements built below.
    ''' </summary>
    Private Function SqlText(value As Object) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(Convert.ToString(value))
    End Function

    ''' <summary>
    ''' These boxes pair by position with GroupCText (index 0 is criterion A with txt_C5A, index 13
    ''' is N with txt_C5N), so both arrays must keep the same order and a length of 14; each call
    ''' builds a new array.
    ''' </summary>
    Private Function GroupCCheck() As CheckBoxX()
        Return New CheckBoxX() {CriterionACheckBox, CriterionBCheckBox, CriterionCCheckBox, CriterionDCheckBox, CriterionECheckBox, CriterionFCheckBox, CriterionGCheckBox, CriterionHCheckBox, CriterionICheckBox, CriterionJCheckBox, CriterionKCheckBox, CriterionLCheckBox, CriterionMCheckBox, CriterionNCheckBox}
    End Function
    Private Function GroupCText() As RichTextBoxEx()
        Return New RichTextBoxEx() {txt_C5A, txt_C5B, txt_C5C, txt_C5D, txt_C5E, txt_C5F, txt_C5G, txt_C5H, txt_C5I, txt_C5J, txt_C5K, txt_C5L, txt_C5M, txt_C5N}
    End Function
    ''' <summary>
    ''' E1RecordSet and E2RecordSet read these pairs' boxes directly by name.
    ''' </summary>
    Private Function GroupE1Check() As CheckBoxX()
        Return New CheckBoxX() {optE1_0, optE1_1}
    End Function
    Private Function GroupE2Check() As CheckBoxX()
        Return New CheckBoxX() {optE2_0, optE2_1}
    End Function

    ''' <summary>
    ''' InitializeComponent must run first, because every later line touches controls it creates.
    ''' </summary>
    Public Sub New(cmbNShift_ As Object)
        InitializeComponent()
        cmbNShift = cmbNShift_
        SpreadSetCursor(Me)
        nsDrgClear()
        dtiTime.Value = Date.Now
        cmbSearch.Text = ""
        sTab_ldrg.SelectedTabIndex = 0
    End Sub

    Private LoadChk As Boolean = False
    ''' <summary>
    ''' LoadChk stays False until the Load event has fired once.
    ''' </summary>
    Private Sub frmNsDRG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadChk = True
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        mSave()
    End Sub
    Private Sub KibonSave()
        Dim AppString As String
        Dim I As Integer, Nsi As Integer
        Dim nsDRGR() As nsDRGRecord
        Dim nInx As Integer
        Dim Ymd As String = ""
        Dim mHelp As String = ""
        Dim mBigo As String = ""
        Dim nsAuto As Integer
        Dim nKi As String

        ' Every row saved here uses this fixed value in nsd_ymd instead of a real date.
        nKi = "99991231"

        ' Removes all rows saved earlier for this chart under the fixed key, so the set written
        ' below stands in for them as a whole.
        AppString = "DELETE FROM nsdrg "
        AppString = AppString & " WHERE nsd_ymd ='" & nKi & "' "
        AppString = AppString & " AND nsd_chart = '" & SqlText(Gan.Chart) & "' "
        Call My_EXECUTE(DbConnection, AppString, WSREC.DBDir)

        ' nInx starts at 0 and each builder increments it before writing, so the first built
        ' record lands at index 1, and each ReDim Preserve leaves the array exactly nInx + 1 long.
        ReDim nsDRGR(15)
        nsAuto = 0

        ' The local Ymd is passed as the Message argument, so it collects the summary text from
        ' the D, E-1 and E-2 builders while nKi supplies the date key.
        DRecordSet(nsDRGR, nInx, nsAuto, nKi, Ymd)
        nsAuto = 0
        E1RecordSet(nsDRGR, nInx, nsAuto, nKi, Ymd)
        E2RecordSet(nsDRGR, nInx, 0, nKi, Ymd)
        GRecordSet(nsDRGR, nInx, 0, nKi, mHelp)

        '기타
        nInx += 1
        ' The memo record is appended last; Chk becomes 1 only when the trimmed memo text is not
        ' blank.
        ReDim Preserve nsDRGR(nInx)
        With nsDRGR(nInx)
            .Auto = 0
            .nsAuto = 0
            .Ymd = Trim(nKi)
            .Chart = Gan.Chart
            .Suname = Gan.Suname
            .Sex = Gan.Sex
            .Nai = Gan.Nai
            .bsCode = Gan.bsCode
            .Neyong = ""
            .Chk = 0
            .Code = "MEMO"
            If .nsAuto > 0 Then
                .Auto = nsDRGAutoSeek(.Chart, .Ymd, .nsAuto, .Code, False)
            End If
            mBigo = Trim(txt_Bigo.Text)
            If mBigo <> "" Then
                .Chk = 1
            End If
            .Value = SqlStr(mBigo, 0)

        End With

        For Nsi = 0 To UBound(nsDRGR)
            With nsDRGR(Nsi)
                .nsAuto = 0

                I = nsDRGAutoSeek(Gan.Chart, nKi, .nsAuto, .Code, False)

                ' Chk is numeric, and Option Strict Off lets Trim turn it into text, so 1 compares
                ' equal to "1".
                If I >= 0 Or Trim(.Chk) = "1" Then
                    ' MySQL REPLACE INTO deletes any existing row with the same primary or unique
                    ' key before inserting, and the server clock fills nsd_indate in a 14-digit
                    ' yyyyMMddHHmmss form.
                    AppString = "REPLACE INTO nsdrg "
                    AppString = AppString & vbCrLf & "  ( nsd_auto, nsd_nsauto, nsd_ymd, nsd_chart, nsd_suname, nsd_sex, nsd_nai, nsd_bscode, nsd_code, nsd_neyong, nsd_chk, nsd_value, nsd_bigo"
                    AppString = AppString & vbCrLf & "  , nsd_dc, nsd_indate, nsd_update, nsd_dcdate, nsd_inuser, nsd_upuser, nsd_dcuser, nsd_insign, nsd_upsign, nsd_dcsign, nsd_incert, nsd_upcert"
                    AppString = AppString & vbCrLf & "  , nsd_dccert, nsd_comname, nsd_etc1, nsd_etc2, nsd_etc3, nsd_etc4, nsd_etc5 ) "
                    AppString = AppString & vbCrLf & "VALUES"
                    AppString = AppString & vbCrLf & "  (" & I & ", " & .nsAuto & ", '" & nKi & "', '" & SqlText(.Chart) & "', '" & SqlText(.Suname) & "', '" & SqlText(.Sex) & "', '" & SqlText(.Nai) & "'"
                    AppString = AppString & vbCrLf & "  , '" & SqlText(.bsCode) & "', '" & SqlText(.Code) & "', '" & SqlText(.Neyong) & "',  '" & .Chk & "', '" & .Value & "', '', '0', DATE_FORMAT(Now(), '%Y%m%d%H%i%s')"
                    AppString = AppString & vbCrLf & "  , '', '', '" & SqlText(mUsrR.ID) & "', '','', '" & SqlText(Public_Main.EMRSignAuto) & "', Null, Null, '', '', '', '" & SqlText(COMNAME) & "', '', '', '', '', '' ) "

                    Call My_EXECUTE(DbConnection, AppString, WSREC.DBDir)
                End If
            End With
        Next

        nsDrgClear()

        ' Shows the "Saved." confirmation only after every statement has run and the form has been
        ' cleared.
        Msg("저장되었습니다.", MessageBoxButtons.OK, 1, "")
    End Sub
    ''' <summary>
    ''' Scans columns sCol to eCol of the given row on sheet 0 and stops at the first cell whose
    ''' value is True, returning that column plus one as text and setting Message to the row label
    ''' from its fourth character on, then ":", then the column header; with sCol 1 and column 3
    ''' checked it returns "4", and with nothing checked it returns "0" and leaves Message
    ''' unchanged.
    ''' </summary>
    Private Function SpreadValue(ByVal sprObj As FarPoint.Win.Spread.FpSpread,
                                 ByVal Row As Integer, ByVal Row2 As Integer, ByVal sCol As Integer, ByVal eCol As Integer, Optional ByRef Message As String = "") As String
        Dim Col As Integer
        Dim nRet As String = 0
        Dim shObj As FarPoint.Win.Spread.SheetView

        shObj = sprObj.Sheets(0)

        For Col = sCol To eCol
            If shObj.Cells(Row, Col).Value = True Then
                Message = Mid(shObj.Cells(Row, 0).Value, 4)
                Message = Message & ":" & shObj.ColumnHeader.Columns(Col).Label
                nRet = Col + 1
                Exit For
            End If
        Next

        shObj = Nothing

        SpreadValue = nRet
    End Function
    ''' <summary>
    ''' Adds one record for each of the 14 criteria, whether checked or not, and returns True when
    ''' at least one is checked.
    ''' </summary>
    Private Function CRecordSet(ByRef ndR() As nsDRGRecord,
                                    ByRef nInx As Integer,
                                    nsAuto As Double,
                                    Ymd As String, ByRef Message As String) As Boolean

        Dim nIdx As Long
        Dim chk As Boolean = False

        For nIdx = 0 To 13
            nInx += 1
            ReDim Preserve ndR(nInx)
            ndR(nInx) = New nsDRGRecord
            With ndR(nInx)
                .Auto = 0
                .nsAuto = nsAuto
                .Ymd = Trim(Ymd)
                .Chart = Gan.Chart
                .Suname = Gan.Suname
                .Sex = Gan.Sex
                .Nai = Gan.Nai
                .bsCode = Gan.bsCode
                ' The record code comes from the check box Tag, the item text from its caption,
                ' and the value from the paired text box at the same index.
                .Code = GroupCCheck()(nIdx).Tag
                .Neyong = GroupCCheck()(nIdx).Text
                .Value = SqlStr(GroupCText()(nIdx).Text, 0)
                If GroupCCheck()(nIdx).Checked Then
                    .Chk = 1
                Else
                    .Chk = 0
                End If
                If .nsAuto > 0 Then
                    .Auto = nsDRGAutoSeek(.Chart, .Ymd, .nsAuto, .Code, False)
                End If
                If Trim(.Chk) = "1" Then
                    chk = True

                    If Trim(Message) = "" Then
                        ' The first checked item starts the summary with its header, and later
                        ' ones are appended on the same line separated by ", ".
                        Message = "[인지기능-행동증상] " & vbCrLf & .Neyong & ": " & .Value
                    Else
                        Message = Message & ", " & .Neyong & ": " & .Value
                    End If

                End If
            End With
        Next
        CRecordSet = chk
    End Function

    ''' <summary>
    ''' Adds one record for every row from 0 through the last row holding data in sprD, and returns
    ''' True when any row has a checked column.
    ''' </summary>
    Private Function DRecordSet(ByRef ndR() As nsDRGRecord,
                                    ByRef nInx As Integer, ByRef nsAuto As Integer,
                                    Ymd As String, ByRef Message As String) As Boolean

        Dim nIdx As Integer
        Dim nRow As Integer
        Dim chk As Boolean = False

        With sprD.Sheets(0)
            nRow = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
            For nIdx = 0 To nRow
                nInx += 1
                ReDim Preserve ndR(nInx)
                ndR(nInx) = New nsDRGRecord
                With ndR(nInx)
                    .Auto = 0
                    .nsAuto = nsAuto
                    .Ymd = Trim(Ymd)
                    .Chart = Gan.Chart
                    .Suname = Gan.Suname
                    .Sex = Gan.Sex
                    .Nai = Gan.Nai
                    .bsCode = Gan.bsCode
                    .Neyong = ""
                    ' Neyong starts empty and is filled by SpreadValue only when a column in the
                    ' row is checked, which is what sets Chk below.
                    .Value = SpreadValue(sprD, nIdx, 1, 1, 6, .Neyong)
                    ' The code joins the one-based row number and the checked column; the third
                    ' row with its fourth column checked gives "D-03-4", and an unchecked third
                    ' row gives "D-03-0".
                    .Code = "D-" & Format(nIdx + 1, "00") & "-" & .Value
                    .Chk = 0
                    If Trim(.Neyong) <> "" Then
                        .Chk = 1
                    End If
                    If .nsAuto > 0 Then
                        .Auto = nsDRGAutoSeek(.Chart, .Ymd, .nsAuto, .Code, True)
                    End If
                    If Trim(.Chk) = "1" Then
                        chk = True
                        If Trim(Message) = "" Then
                            Message = "[신체기능] " & vbCrLf & .Neyong
                        Else
                            Message = Message & vbCrLf & .Neyong
                        End If
                    End If
                End With
            Next
        End With

        DRecordSet = chk
    End Function
    ''' <summary>
    ''' Always adds exactly one record for bowel control, with Chk 1 only when one of the two boxes
    ''' is checked.
    ''' </summary>
    Private Function E1RecordSet(ByRef ndR() As nsDRGRecord,
                                    ByRef nInx As Integer, ByRef nsAuto As Integer,
                                    Ymd As String, ByRef Message As String) As Boolean
        Dim chk As Boolean = False

        nInx += 1
        ReDim Preserve ndR(nInx)
        ndR(nInx) = New nsDRGRecord
        With ndR(nInx)
            .Auto = 0
            .nsAuto = nsAuto
            .Ymd = Trim(Ymd)
            .Chart = Gan.Chart
            .Suname = Gan.Suname
            .Sex = Gan.Sex
            .Nai = Gan.Nai
            .bsCode = Gan.bsCode
            .Neyong = ""
            .Chk = 0

            ' The first box is tested first, so if both are checked the record is E-1-1; if
            ' neither is, Code is left unset and Chk stays 0.
            If optE1_0.Checked Then
                .Code = "E-1-1"
                .Chk = 1
                .Neyong = "대변 조절함"
            ElseIf optE1_1.Checked Then
                .Code = "E-1-2"
                .Chk = 1
                .Neyong = "대변 조절못함"
            End If

            If .nsAuto > 0 Then
                .Auto = nsDRGAutoSeek(.Chart, .Ymd, .nsAuto, .Code, False)
            End If
            If Trim(.Chk) = "1" Then
                chk = True
                If Trim(Message) = "" Then
                    Message = "[배설기능-대변조절] " & vbCrLf & .Neyong
                Else
                    ' When the summary already has text, this section's header goes on a new line
                    ' with a leading space.
                    Message = Message & vbCrLf & " [배설기능-대변조절] " & vbCrLf & .Neyong
                End If
            End If
        End With

        E1RecordSet = chk
    End Function

    ''' <summary>
    ''' Mirrors E1RecordSet for bladder control, giving E-2-1 or E-2-2, with the first box winning
    ''' if both are checked.
    ''' </summary>
    Private Function E2RecordSet(ByRef ndR() As nsDRGRecord,
                                    ByRef nInx As Integer, nsAuto As Double,
                                    Ymd As String, ByRef Message As String) As Boolean
        Dim chk As Boolean = False

        nInx += 1
        ReDim Preserve ndR(nInx)
        ndR(nInx) = New nsDRGRecord
        With ndR(nInx)
            .Auto = 0
            .nsAuto = nsAuto
            .Ymd = Trim(Ymd)
            .Chart = Gan.Chart
            .Suname = Gan.Suname
            .Sex = Gan.Sex
            .Nai = Gan.Nai
            .bsCode = Gan.bsCode
            .Neyong = ""
            .Chk = 0

            If optE2_0.Checked Then
                .Code = "E-2-1"
                .Chk = 1
                .Neyong = "소변 조절함"
            ElseIf optE2_1.Checked Then
                .Code = "E-2-2"
                .Chk = 1
                .Neyong = "소변 조절못함"
            End If
            If .nsAuto > 0 Then
                .Auto = nsDRGAutoSeek(.Chart, .Ymd, .nsAuto, .Code, False)
            End If
            If Trim(.Chk) = "1" Then
                chk = True

                If Trim(Message) = "" Then
                    Message = "[배설기능-소변조절] " & vbCrLf & .Neyong
                Else
                    Message = Message & vbCrLf & " [배설기능-소변조절] " & vbCrLf & .Neyong
                End If
            End If
        End With

        E2RecordSet = chk
    End Function

    ''' <summary>
    ''' Returns the character code of the first character minus 65, so "A" gives 0 and "C" gives 2,
    ''' while lower-case "a" gives 32; Asc raises an error on an empty string.
    ''' </summary>
    Private Function NumberOfAlpabet(tChr As String) As Long
        Dim chk As Long

        chk = Asc(tChr) - 65

        NumberOfAlpabet = chk
    End Function
End Class
