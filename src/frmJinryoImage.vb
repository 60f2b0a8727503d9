' Shows a patient's stored chart images in a three-sheet spread, lets the user draw on one image
' and saves the result as a JPEG plus a row in the ct table. Sheet 0 lists the current date's
' images, sheet 1 lists every date up to it, and sheet 2 lists the JPEGs in the startup chartdata
' folder. Double-clicking an image row, opening a file, or loading the default image fills ctR,
' which then drives saving and deleting. Patient and user data come late-bound from Public_Main,
' and FormloadChk keeps sheet-change and tool-button events quiet until the form has loaded.
Imports System.IO
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModComRecord
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Public Class frmJinryoImage

    ''' <summary>
    ''' JR and mUsrR are read from this object late-bound, so it must be replaced by an object
    ''' exposing those members before any query, save or permission check runs.
    ''' </summary>
    Public Public_Main As New Object

    ''' <summary>
    ''' The record being edited: Auto 0 means not yet in the database, so saving inserts it; nonzero
    ''' means saving updates that row. An empty imagePath means nothing is loaded.
    ''' </summary>
    Dim ctR As New ctRecord
    ''' <summary>
    ''' Stays False through construction and during the sheet switch in ImageLoad, so
    ''' ActiveSheetChanged does not reload while sheets are being added or changed by code.
    ''' </summary>
    Dim FormloadChk As Boolean = False

    ''' <summary>
    ''' ctRecord Model
    ''' </summary>
    Private Structure ctRecord
        Dim Auto As Double
        Dim Saup As String
        Dim Jinchal As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Ymd As String
        Dim Gubun As String
        Dim mcGubun As String
        Dim Dup As Long
        Dim Path As String
        Dim imageFile As String
        Dim Image As String
        Dim imagePath As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String

        Dim chartImageDir As String
    End Structure

    Private ReadOnly Property JR As cspCalculateStructure.clsCalculateStructure.jrRecord
        Get
            Return Public_Main.JR
        End Get
    End Property

    Private ReadOnly Property mUsrR As cspVarSetup.clsVarSetup.userRecord
        Get
            Return Public_Main.mUsrR
        End Get
    End Property

    Sub New()

        InitializeComponent()

        ' Must be created before mCancel, which calls SetClear on it.
        picController = New PictureBoxDrawController(img_Chart)

        mCancel()

        cmbBrushSize.Items.AddRange({1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 20, 30, 40, 50, 60, 70, 80, 90, 100})
        cmbBrushSize.SelectedIndex = 0

        sprImg.SuspendLayout()
        sprImg.Sheets(0).SheetName = "당일"
        ' The other two sheets are clones of sheet 0, so all three share its columns and image-row
        ' layout.
        Dim cloneSheet As SheetView = sprImg.Sheets(0).Clone
        cloneSheet.SheetName = "과거"
        sprImg.Sheets.Add(cloneSheet)
        cloneSheet = sprImg.Sheets(0).Clone
        cloneSheet.SheetName = "기본"
        sprImg.Sheets.Add(cloneSheet)
        sprImg.ResumeLayout()

    End Sub

    Private Sub frmJinryoImage_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Dispose()
    End Sub

    Private Sub frmJinryoImage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormloadChk = True
    End Sub

    ''' <summary>
    ''' Nothing becomes an empty string, so the queries compare against '' instead of failing.
    ''' </summary>
    Private Shared Function SqlEscape(value As String) As String
        If value Is Nothing Then Return ""
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(value)
    End Function

    ''' <summary>
    ''' True when the current patient has any ct row on the given date; ImageLoad uses it to pick
    ''' the first sheet.
    ''' </summary>
    Private Function CtExists(Ymd As String) As Boolean
        Dim Sqlstr As String
        Sqlstr = $"
        SELECT 1 FROM ct 
        WHERE ct_saup = '{SqlEscape(JR.Saup)}'
        AND ct_chart = '{SqlEscape(JR.Chart)}'
        AND ct_ymd = '{SqlEscape(Ymd)}'"
        Dim dt As DataTable = cspModCommon.modCommon.My_SELECT(cspModCommon.modCommon.DbConnection, Sqlstr, cspModCommon.modCommon.WSREC.DBDir)
        Dim ret As Boolean = dt.Rows.Count > 0
        dt.Dispose()
        Return ret
    End Function

    ''' <summary>
    ''' On a first load with no images for the date, this switches to sheet 1 so past images show
    ''' instead of an empty list. Sheet 1 selects every date up to Ymd; other sheets select that
    ''' date only. Rows are newest date first, then by dup. A bold header row is added each time the
    ''' date changes. For example, two images on day B and one on an earlier day A give five rows:
    ''' header B, image, image, header A, image.
    ''' </summary>
    Public Sub ImageLoad(Ymd As String, FirstLoad As Boolean)
        Dim dt As DataTable
        Dim record As ctRecord

        Dim k As Integer = -1
        ' FormloadChk is cleared around the switch so ActiveSheetChanged does not start a second
        ' load while this one runs.
        If FirstLoad AndAlso CtExists(Ymd) = False Then
            FormloadChk = False
            sprImg.ActiveSheetIndex = 1
            FormloadChk = True
        End If
        sprImg.ActiveSheet.RowCount = 0

        Dim Sqlstr As String

        Sqlstr = " SELECT * FROM ct "
        Sqlstr += " WHERE ct_saup = '" & SqlEscape(JR.Saup) & "' "
        Sqlstr += " AND ct_chart = '" & SqlEscape(JR.Chart) & "' "

        Select Case sprImg.ActiveSheetIndex
            Case 1
                Sqlstr += " AND ct_ymd <= '" & SqlEscape(Ymd) & "' "
            Case Else
                Sqlstr += " AND ct_ymd = '" & SqlEscape(Ymd) & "' "
        End Select

        Sqlstr += " ORDER BY ct_ymd DESC, ct_dup ASC "

        dt = My_SELECT(DbConnection, Sqlstr, WSREC.DBDir)

        ' No rows leaves the sheet empty; its row count was already reset above.
        If dt.Rows.Count = 0 Then
            dt = Nothing
            Return
        End If

        Dim isSheet As SheetView = sprImg.ActiveSheet
        Dim bakYmd = ""

        Dim fn As Font
        fn = New Font(sprImg.Font, FontStyle.Bold)

        For Each dR As DataRow In dt.Rows
            record = ctReadFromRs(dR)

            ' Rows whose file is missing are skipped, and a date gets a header only once one of
            ' its files exists.
            If File.Exists(record.imagePath) Then

                Dim mImage As Bitmap = Nothing
                ' The bitmap is copied and the stream is closed, so the image file is not held
                ' open while it is shown.
                Using fs As FileStream = File.OpenRead(record.imagePath), old_Image As New Bitmap(fs)
                    mImage = New Bitmap(old_Image)
                End Using

                Dim ict As New ImageCellType
                ict.Style = FarPoint.Win.RenderStyle.Stretch
                If bakYmd <> record.Ymd Then
                    k += 1
                    isSheet.RowCount += 1
                    isSheet.Cells(k, 0).Value = sFormat(record.Ymd, "0000-00-00")
                    isSheet.Cells(k, 0).ForeColor = Color.DarkBlue
                    isSheet.Cells(k, 0).Font = fn
                    isSheet.Cells(k, 0).Locked = True
                End If
                bakYmd = record.Ymd

                k += 1
                isSheet.RowCount += 1
                ' The record is kept in the Tag so a double-click can load it back into ctR.
                ' Header rows have no record in their Tag.
                isSheet.Cells(k, 0).Tag = record
                isSheet.Cells(k, 0).CellType = ict
                isSheet.Cells(k, 0).Value = New Bitmap(mImage)
                isSheet.Cells(k, 1).Value = Format(Val(record.Ymd), "0000년 00월 00일") & " " & record.Jinchal & "진료실 " & record.imageFile
                isSheet.Cells(k, 2).Value = record.Auto

                ' Row height equals column width, so stretched images show as squares.
                isSheet.Rows(k).Height = isSheet.Columns(0).Width
            End If
        Next

    End Sub


    ''' <summary>
    ''' nSheet is not used; this always loads without the first-load sheet switch.
    ''' </summary>
    Public Sub ImageLoad(Ymd As String, Optional nSheet As Integer = 0)

        ImageLoad(Ymd, False)

    End Sub

    Private Sub btnOpenFile_Click(sender As Object, e As EventArgs) Handles btnOpenFile.Click

        ' The chartdata folder is created so the dialog and the record have a folder that exists.
        Dim BasePath As String = cspModCommon.modCommon.BasePath & "\chartdata"
        If Directory.Exists(BasePath) = False Then
            Directory.CreateDirectory(BasePath)
        End If


        Dim openFileDlg As New OpenFileDialog

        openFileDlg.Filter = "JPG(*.JPG)|*.jpg"
        openFileDlg.Title = "불러올 이미지를 선택하세요."
        openFileDlg.FileName = "불러올 이미지를 설정해주세요."

        If openFileDlg.ShowDialog() = DialogResult.OK Then
            ' The canvas is cleared first, so a file that fails to load leaves it blank.
            mCancel()

            Try
                picController.SetImage(New Bitmap(openFileDlg.FileName))
                txt_imgPath.Text = openFileDlg.FileName

                ' imagePath gets the chartdata folder, not the picked file's path; it only has to
                ' be nonblank for saving to go ahead.
                ctRecordSetting(openFileDlg.SafeFileName, BasePath)

            Catch ex As Exception
                Msg("이미지 형식이 올바르지 않습니다.")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds ChartImgDir plus Saup plus the first four characters of JR.Ymd, adding a backslash
    ''' only when ChartImgDir lacks one. With ChartImgDir "X", Saup "S" and a Ymd of YYYYMMDD, the
    ''' result is "X\SYYYY\".
    ''' </summary>
    Private ReadOnly Property Get_ChartImageDir As String
        Get
            Dim Retns As String
            If Strings.Right(WSREC.ChartImgDir, 1) = "\" Then
                Retns = WSREC.ChartImgDir & JR.Saup & Strings.Left(JR.Ymd, 4) & "\"
            Else
                Retns = WSREC.ChartImgDir & "\" & JR.Saup & Strings.Left(JR.Ymd, 4) & "\"
            End If

            Return Retns
        End Get
    End Property

    ''' <summary>
    ''' Starts a new unsaved record (Auto 0, Dup 1, Gubun "A") for the current patient and date. Dup
    ''' is worked out again at save time.
    ''' </summary>
    Private Sub ctRecordSetting(imageFile As String, imagePath As String)

        ctR = New ctRecord
        With ctR
            .Auto = 0
            .Saup = JR.Saup
            .Jinchal = JR.Jinchal
            .Chart = JR.Chart
            .Yuhyung = JR.Yuhyung
            .Ymd = JR.Ymd
            .Gubun = "A"
            .imageFile = imageFile
            .Dup = 1
            .chartImageDir = Get_ChartImageDir
            .imagePath = imagePath
        End With
    End Sub

    ''' <summary>
    ''' Clears the canvas. With BaseImgShow, it also loads the default image named in client setup
    ''' from the startup chartdata folder and makes it the current new record, so the next save
    ''' stores a fresh copy. Errors while loading the default image are ignored.
    ''' </summary>
    Public Sub mCancel(Optional BaseImgShow As Boolean = False)
        picController.SetClear()

        Try
            If BaseImgShow = True Then

                Dim imgFileName As String = cspModCommon.modCommon.clientSetupRead("0002", "20")
                Dim ImgFolder As String = ""
                If Not Directory.Exists(ImgFolder) Then
                    ImgFolder = Application.StartupPath & "\chartdata"
                End If
                Dim imgPath As String = ImgFolder & "\" & imgFileName

                If File.Exists(imgPath) Then
                    ctRecordSetting(imgFileName, ImgFolder)
                    ImgFirstSetting(imgPath)
                End If
            End If
        Catch
        End Try

    End Sub

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        picController.SetPrevImage()
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        picController.SetNextImage()
    End Sub

    Private Sub btnColor_SelectedColorChanged(sender As Object, e As EventArgs) Handles btnColor.SelectedColorChanged
        btnColor.SymbolColor = btnColor.SelectedColor
        picController.SetColor(btnColor.SelectedColor)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        picController.SetFirst()
    End Sub

    Private Sub btnSaveFile_Click(sender As Object, e As EventArgs) Handles btnSaveFile.Click
        ’*이미지 저장.2015.08.07
        Dim Sqlstr, FimgPath As String
        FimgPath = ""
        ' Before an image is opened or picked the record is empty, with no patient or folder to save to.
        If Trim(ctR.imagePath) = "" Then Exit Sub

        ' Inserting needs aInsert and updating needs aUpdate, each equal to "1".
        With ctR
            If .Auto = 0 Then
                If Trim(mUsrR.aInsert) <> "1" Then
                    Msg(mUsrR.Name & "님은 `입력`권한이 없습니다.!!")
                    Exit Sub
                End If
            Else
                If Trim(mUsrR.aUpdate) <> "1" Then
                    Msg(mUsrR.Name & "님은 `수정`권한이 없습니다.!!")
                    Exit Sub
                End If
            End If
        End With

        With ctR
            If .Auto <> 0 Then
                ' An update rewrites only the date, path and file name columns. The file at
                ' chartImageDir & Path is then overwritten with the edited canvas.
                Sqlstr = " UPDATE ct SET "
                Sqlstr += " ct_ymd = '" & SqlEscape(.Ymd) & "', "
                Sqlstr += " ct_path = '" & SqlEscape(.Path) & "', "
                Sqlstr += " ct_imagefile = '" & SqlEscape(.imageFile) & "' "
                Sqlstr += " WHERE ct_auto = " & .Auto & " "
                My_EXECUTE(DbConnection, Sqlstr, WSREC.DBDir)

            Else

                ' The new record takes the next dup for its chart and date. Path joins chart,
                ' date, dup as five digits, and the file name: with chart "C", existing dup 2 and
                ' file "a.jpg", Path is C + Ymd + "00003" + "a.jpg".
                .Dup = ctMaxSeek(.Chart, .Ymd)
                .Path = .Chart & .Ymd & Format(.Dup, "00000") & .imageFile

                Sqlstr = " REPLACE INTO ct "
                Sqlstr += " ( ct_auto, ct_saup, ct_jinchal, ct_chart, ct_yuhyung, ct_ymd, ct_gubun, ct_mcgubun, ct_dup, ct_path, ct_imagefile, ct_image, ct_etc1, ct_etc2, ct_etc3, "
                Sqlstr += " ct_etc4, ct_etc5 )  "
                Sqlstr += " VALUES ( "
                Sqlstr += " NULL, '" & SqlEscape(.Saup) & "', '" & SqlEscape(.Jinchal) & "', '" & SqlEscape(.Chart) & "', '" & SqlEscape(.Yuhyung) & "', '" & SqlEscape(.Ymd) & "', '" & "A" & "', '', '" & Format(.Dup, "00000") & "', '" & SqlEscape(.Path) & "', "
                Sqlstr += " '" & SqlEscape(.imageFile) & "', NULL, '', '', '', '', '' ) "
                My_EXECUTE(DbConnection, Sqlstr, WSREC.DBDir)

            End If

            ' The file saved is the drawn-on canvas from picController, not the source file.
            FimgPath = .chartImageDir & .Path
            ' The row is written before the file; chartImageDir is made when it is missing.
            Directory.CreateDirectory(.chartImageDir)
            Using fs As FileStream = File.Create(FimgPath)
                picController.GetImage().Save(fs, System.Drawing.Imaging.ImageFormat.Jpeg)
            End Using
        End With

        ' The record is reset before the default image is loaded, so the next save is not applied
        ' again to the row just written.
        ctR = New ctRecord

        mCancel(True)
        ' Setting the index to its current value raises no ActiveSheetChanged, so sheet 0 is
        ' reloaded directly. Otherwise switching sheets makes the handler reload it.
        If sprImg.ActiveSheetIndex = 0 Then
            ImageLoad(JR.Ymd)
        Else
            sprImg.ActiveSheetIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Returns the highest dup plus 1 for the chart, date and gubun 'A', matched across every saup.
    ''' IFNULL makes it 1 when there are no rows, so the Rows.Count branch is for an empty result
    ''' only.
    ''' </summary>
    Public Function ctMaxSeek(Chart As String, Ymd As String) As Integer
        Dim Sqlstr As String
        Sqlstr = " SELECT IFNULL(MAX(ct_dup), 0) AS ctdup FROM ct "
        Sqlstr += " WHERE ct_chart = '" & SqlEscape(Chart) & "' "
        Sqlstr += " AND ct_ymd = '" & SqlEscape(Ymd) & "' "
        Sqlstr += " AND ct_gubun = 'A' "
        Dim dt As DataTable = My_SELECT(DbConnection, Sqlstr, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            ctMaxSeek = 1
        Else
            ctMaxSeek = Val(dt.Rows(0).Item("ctdup") & "") + 1  '/*2015.08.07
        End If
    End Function

    ''' <summary>
    ''' Maps a ct row to a record and rebuilds chartImageDir the same way as Get_ChartImageDir, but
    ''' from the row's own saup and date. Files therefore stay in the year folder of the date they
    ''' were saved under.
    ''' </summary>
    Private Function ctReadFromRs(dR As DataRow) As ctRecord
        ctReadFromRs = Nothing
        ctReadFromRs = New ctRecord

        With ctReadFromRs
            .Auto = dR("ct_auto")
            .Saup = Trim(dR("ct_saup") & "")
            .Jinchal = Trim(dR("ct_jinchal") & "")
            .Chart = Trim(dR("ct_chart") & "")
            .Yuhyung = Trim(dR("ct_yuhyung") & "")
            .Ymd = Trim(dR("ct_ymd") & "")
            .Gubun = Trim(dR("ct_gubun") & "")
            .mcGubun = Trim(dR("ct_mcgubun") & "")
            .Dup = Val(dR("ct_dup") & "")
            .Path = Trim(dR("ct_path") & "")
            .imageFile = Trim(dR("ct_imagefile") & "")
            If Strings.Right(WSREC.ChartImgDir, 1) = "\" Then
                .chartImageDir = WSREC.ChartImgDir & .Saup & Strings.Left(.Ymd, 4) & "\"
            Else
                .chartImageDir = WSREC.ChartImgDir & "\" & .Saup & Strings.Left(.Ymd, 4) & "\"
            End If
            If Trim(.imageFile) = "" Then '/*imagefile 없이 저장된 경우에, 경로를 지정함.0807
                .imagePath = .chartImageDir & .Chart & .Ymd & .Yuhyung & .Jinchal & .Path
            Else
                ' Matches the path used by the save handler: chartImageDir & Path.
                .imagePath = .chartImageDir & .Path
            End If
            .Image = ""
            .Etc1 = Trim(dR("ct_etc1") & "")
            .Etc2 = Trim(dR("ct_etc2") & "")
            .Etc3 = Trim(dR("ct_etc3") & "")
            .Etc4 = Trim(dR("ct_etc4") & "")
            .Etc5 = Trim(dR("ct_etc5") & "")
        End With

    End Function

    ''' <summary>
    ''' If the file cannot be read as an image, the canvas is cleared without loading the default
    ''' image.
    ''' </summary>
    Private Sub ImgFirstSetting(imgPath As String)
        If File.Exists(imgPath) Then
            Try
                picController.SetImage(New Bitmap(File.OpenRead(imgPath)))
            Catch ex As Exception

                mCancel()

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Needs aSelect permission. Header rows have no record in their Tag, so they are ignored.
    ''' After the load, saving updates the record if it came from the database (Auto nonzero), or
    ''' inserts it if it came from the folder sheet.
    ''' </summary>
    Private Sub sprImg_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprImg.CellDoubleClick
        If Trim(mUsrR.aSelect) <> "1" Then
            Msg(mUsrR.Name & "님은 `조회`권한이 없습니다.!!")
            Exit Sub
        End If

        With sprImg.ActiveSheet
            If .RowCount = 0 Then Return
            Dim record As New ctRecord
            If TypeOf (.Cells(.ActiveRowIndex, 0).Tag) Is ctRecord Then
                record = .Cells(.ActiveRowIndex, 0).Tag

                If Trim(record.imagePath) = "" Then Exit Sub
                ' ctR is set before mCancel, and mCancel without BaseImgShow does not overwrite
                ' it.
                ctR = record
                mCancel()
                ImgFirstSetting(ctR.imagePath)
            End If
        End With
    End Sub

    Private Sub sprImg_ActiveSheetChanged(sender As Object, e As EventArgs) Handles sprImg.ActiveSheetChanged
        If FormloadChk = False Then Exit Sub

        If sprImg.ActiveSheetIndex = 2 Then  ''기본이미지 조회할 때 폴더에 있는 이미지 조회 2015.08.07
            FolderImgRead()

        Else
            ' The integer index picks the overload that loads without the first-load sheet switch.
            ImageLoad(JR.Ymd, sprImg.ActiveSheetIndex)

        End If

    End Sub
    ''' <summary>
    ''' Lists every JPEG in the startup chartdata folder as an unsaved record for the current
    ''' patient and date. Its imagePath is the file itself, so saving copies the drawn image into
    ''' the chart folder as a new entry. A missing folder is created and the sheet is left empty.
    ''' </summary>
    Private Sub FolderImgRead()

        Dim k As Integer
        With sprImg.Sheets(2)
            .RowCount = 0

            Dim DIR As New IO.DirectoryInfo(Application.StartupPath & "\chartdata\")
            If DIR.Exists = False Then
                DIR.Create()
                Exit Sub
            End If
            For Each FILE2 As IO.FileInfo In DIR.GetFiles("*.jpg")

                .RowCount += 1
                Dim record As New ctRecord

                With record
                    .Auto = 0
                    .Saup = JR.Saup
                    .Jinchal = JR.Jinchal
                    .Chart = JR.Chart
                    .Yuhyung = JR.Yuhyung
                    .Ymd = JR.Ymd
                    .Gubun = "A"
                    .imageFile = FILE2.Name
                    .Dup = 1
                    If Strings.Right(WSREC.ChartImgDir, 1) = "\" Then
                        .chartImageDir = WSREC.ChartImgDir & .Saup & Strings.Left(.Ymd, 4) & "\"
                    Else
                        .chartImageDir = WSREC.ChartImgDir & "\" & .Saup & Strings.Left(.Ymd, 4) & "\"
                    End If
                    .imagePath = FILE2.FullName
                End With
                Dim ict As New ImageCellType
                ict.Style = FarPoint.Win.RenderStyle.Stretch
                Dim mImage As Bitmap = Nothing
                Using fs As FileStream = File.OpenRead(record.imagePath), old_Image As New Bitmap(fs)
                    mImage = New Bitmap(old_Image)
                End Using
                .Cells(k, 0).Tag = record
                .Cells(k, 0).CellType = ict
                .Cells(k, 0).Value = New Bitmap(mImage)
                .Rows(k).Height = .Columns(0).Width
                k += 1
            Next

        End With
    End Sub

    ''' <summary>
    ''' Keeps the six drawing tools mutually exclusive. Setting Checked on the other buttons raises
    ''' this handler again; those calls find Checked False and exit after the none-checked test.
    ''' Clicking the checked tool unchecks it, leaving none checked, and the mode becomes None.
    ''' </summary>
    Private Sub btn_CheckedChanged(sender As Object, e As EventArgs) Handles btnPen.CheckedChanged, btnTextbox.CheckedChanged, btnLine.CheckedChanged, btnDot.CheckedChanged, btnCircle.CheckedChanged, btnSquare.CheckedChanged
        Dim btnAry As DevComponents.DotNetBar.ButtonItem() = {btnPen, btnTextbox, btnLine, btnDot, btnCircle, btnSquare}

        ' This runs before the FormloadChk test, so the None mode is also applied during
        ' construction.
        If Array.IndexOf(btnAry.Select(Function(x) x.Checked).ToArray, True) = -1 Then
            picController.SetDrawMode(PictureBoxDrawController.DrawMode.None)
        End If

        If FormloadChk = False Then Exit Sub

        If sender.Checked = False Then Exit Sub '/*이미 체크된 값을 클릭하면 체크가 풀리도록 해야한다.
        For Each btn As DevComponents.DotNetBar.ButtonItem In btnAry
            If btn.Name = sender.Name Then
                btn.Checked = True
                Select Case btn.Name
                    Case btnPen.Name
                        picController.SetDrawMode(PictureBoxDrawController.DrawMode.Pen)

                    Case btnTextbox.Name
                        picController.SetDrawMode(PictureBoxDrawController.DrawMode.Text)

                    ' Line and dotted line share the Line mode and differ only by dash style.
                    Case btnLine.Name, btnDot.Name
                        picController.SetDrawMode(PictureBoxDrawController.DrawMode.Line)
                        picController.SetPenDashStyle(If(btn.Name = btnDot.Name, Drawing2D.DashStyle.Dot, Drawing2D.DashStyle.Solid))

                    Case btnCircle.Name
                        picController.SetDrawMode(PictureBoxDrawController.DrawMode.Circle)

                    Case btnSquare.Name
                        picController.SetDrawMode(PictureBoxDrawController.DrawMode.Square)
                End Select
            Else
                btn.Checked = False
            End If
        Next
    End Sub

    Private Sub btnFont_Click(sender As Object, e As EventArgs) Handles btnFont.Click
        Dim fd As New FontDialog With {.Font = picController.GetFont()}
        If fd.ShowDialog() = DialogResult.OK Then
            picController.SetFont(fd.Font)
        End If
    End Sub

    ''' <summary>
    ''' Needs aDelete, and only records already in the database (Auto nonzero) can be deleted. Any
    ''' answer other than No goes ahead. The ct row is deleted first, then the file at imagePath,
    ''' then the list is refreshed the same way as after a save.
    ''' </summary>
    Private Sub btnDeleteFile_Click(sender As Object, e As EventArgs) Handles btnDeleteFile.Click
        If Trim(mUsrR.aDelete) <> "1" Then
            Msg(mUsrR.Name & "님은 `삭제`권한이 없습니다.!!")
            Exit Sub
        End If

        Dim Sqlstr As String
        Dim FimgPath As String
        FimgPath = ""
        With ctR
            If .Auto <> 0 Then
                If Msg("삭제하시겠습니까?", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.No Then
                    Sqlstr = " DELETE FROM ct "
                    Sqlstr += " WHERE ct_auto = " & .Auto & " "
                    My_EXECUTE(DbConnection, Sqlstr, WSREC.DBDir)

                    System.IO.File.Delete(ctR.imagePath)

                    ctR = New ctRecord

                    mCancel(True)
                    If sprImg.ActiveSheetIndex = 0 Then
                        ImageLoad(JR.Ymd)
                    Else
                        sprImg.ActiveSheetIndex = 0
                    End If
                End If
            End If
        End With

    End Sub

    Private Sub btn해상도_Click(sender As Object, e As EventArgs) Handles btn해상도.Click, 해상도조절ToolStripMenuItem.Click
        ' The image is resized to a size taken from the current panel size.
        picController.SetResizeImage(New Size(pnlbody.Width + 40, pnlbody.Height + 80))
    End Sub


    Private Sub btnLotateLeft_Click(sender As Object, e As EventArgs) Handles btnLotateLeft.Click, btnLotateRight.Click
        ' Left turns by 270 degrees and right by 90, both clockwise.
        picController.SetRotate(If(sender.Name = btnLotateLeft.Name, RotateFlipType.Rotate270FlipNone, RotateFlipType.Rotate90FlipNone))
    End Sub

    Private Sub cmbBrushSize_TextChanged(sender As Object, e As EventArgs) Handles cmbBrushSize.TextChanged
        ' Val turns text that is not a number into 0.
        picController.SetPenWidth(Val(cmbBrushSize.Text))
    End Sub

    Private WithEvents picController As PictureBoxDrawController

    Private Sub picController_MouseRightClicked() Handles picController.MouseRightClicked
        ' A right click on the canvas opens the image context menu at the cursor.
        ctmsImage.Show(MousePosition)
    End Sub
End Class
