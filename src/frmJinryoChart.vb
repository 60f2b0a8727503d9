' Shows a stored chart image for the current record in Public_Main.JR inside an embedded image
' form, and lets the user swap in a base image from the chartdata folder. Environment_Setting
' drives the loading: it fills the base-image list, then finds either the ct row matching the
' record's saup, chart, jinchal and date, or one row by its auto key. ctReadFromRs turns a row
' into a ctRecord and builds its image path. saveImageLoad sets the date picker and passes that
' path to ImageToImageXpress, which shows the image and copies it to the clipboard. Public_Main
' must be set before Load runs, because Load hands it to the child form.
Imports DevComponents.DotNetBar
Imports cspModCommon.modCommon
Public Class frmJinryoChart
    Public Public_Main As Object
    ''' <summary>
    ''' The child form is created once with this form and reused for every image shown.
    ''' </summary>
    Dim frmJinryoImage As frmJinryoImage = New frmJinryoImage

    Dim ctR As ctRecord = Nothing
    Dim cbPointer As Long = 0

    ''' <summary>
    ''' Becomes True once the user opens the base-image drop-down. Before that, selection changes,
    ''' including the one BaseImageLoad makes, leave the chart image alone.
    ''' </summary>
    Dim DropBol As Boolean = False

    ''' <summary>
    ''' Holds one row of the ct table plus two derived fields, chartImageDir and imagePath, which
    ''' ctReadFromRs fills; Image is always left empty.
    ''' </summary>
    Public Structure ctRecord
        Public Auto As Double
        Public Saup As String
        Public Jinchal As String
        Public Chart As String
        Public Yuhyung As String

        Public Ymd As String
        Public Gubun As String
        Public mcGubun As String
        Public Dup As Long
        Public Path As String
        Public imageFile As String
        Public Image As String
        Public imagePath As String
        Public Etc1 As String
        Public Etc2 As String
        Public Etc3 As String
        Public Etc4 As String
        Public Etc5 As String
        Public chartImageDir As String
    End Structure

    ''' <summary>
    ''' TopLevel must be False before a form can be placed in another control's Controls collection;
    ''' Dock Fill makes the child cover PanelEx2.
    ''' </summary>
    Private Sub frmJinryoChart_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        frmJinryoImage.TopLevel = False
        frmJinryoImage.FormBorderStyle = FormBorderStyle.None
        frmJinryoImage.Dock = DockStyle.Fill
        frmJinryoImage.Public_Main = Me.Public_Main
        frmJinryoImage.Show()

        PanelEx2.Controls.Add(frmJinryoImage)
    End Sub

    ''' <summary>
    ''' A ctAuto of 0 means look up by the current record's fields and date; any other value loads
    ''' that one ct row. If neither shows an image and WSREC.JinChalImage is set, newImageLoad gets
    ''' that file under chartdata.
    ''' </summary>
    Public Sub Environment_Setting(Optional ctAuto As Double = 0)
        Dim imagePath As String = ""
        Dim Ymd As String = ""

        dt_Ymd.Value = Dtrim(Me.Public_Main.JR.Ymd)

        '확대사진 load
        BaseImageLoad()

        If ctAuto = 0 Then
            ImageLoad(Me.Public_Main.JR.Ymd)
        Else
            'ctRecord로부터 검색
            imageShowFromAuto(ctAuto)
        End If

        If frmJinryoImage.img_Chart.Image Is Nothing And Trim(WSREC.JinChalImage) <> "" Then
            Ymd = Format(dt_Ymd.Value, "yyyyMMdd")
            imagePath = APPPATH & "\chartdata\" & WSREC.JinChalImage

            newImageLoad(Ymd, WSREC.JinChalImage, imagePath)
        End If
    End Sub

    Private Function newImageLoad(Ymd As String, imageFile As String, imagePath As String) As Boolean
        Dim rtn As Boolean = True

        Return rtn
    End Function

    Private Sub imageShowFromAuto(ctAuto As Double)
        If ctReadFromAuto(ctAuto, ctR) Then
            saveImageLoad(ctR)
        End If
    End Sub

    Private Sub BaseImageLoad()
        Dim fFile As String = ""

        ' Dir with a pattern returns the first matching name, and each later argument-free Dir()
        ' returns the next, ending with an empty string.
        fFile = Dir(APPPATH & "\chartdata\*.jpg", FileAttribute.Archive)

        With com_BaseImage
            .Items.Clear()
            Do While fFile <> ""
                .Items.Add(fFile)
                fFile = Dir()
            Loop
            ' Selecting index 0 fires SelectedValueChanged, which does nothing until DropBol is
            ' set.
            If .Items.Count > 0 Then .SelectedIndex = 0
        End With
    End Sub

    Private Sub ImageLoad(Ymd As String)
        Dim dt As New DataTable
        Dim sql As String
        Dim tctR As ctRecord = Nothing

        ' Single quotes are doubled, so a value O'Neil becomes O''Neil inside the literal.
        ' Ordering by ct_dup ascending means the row with the lowest dup is shown when several
        ' share the date.
        sql = ""
        sql += vbLf + "SELECT * "
        sql += vbLf + "FROM ct "
        sql += vbLf + "WHERE ct_saup = '" & Replace(Me.Public_Main.JR.Saup & "", "'", "''") & "' "
        sql += vbLf + "  AND ct_chart = '" & Replace(Me.Public_Main.JR.Chart & "", "'", "''") & "' "
        sql += vbLf + "  AND ct_jinchal = '" & Replace(Me.Public_Main.JR.Jinchal & "", "'", "''") & "' "
        sql += vbLf + "  AND ct_ymd = '" & Replace(Ymd & "", "'", "''") & "' "
        sql += vbLf + "ORDER BY ct_dup ASC "
        dt = My_SELECT(DbConnection, sql, WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            Dim dr As DataRow = dt.Rows(0)

            tctR = ctReadFromRs(dr)

            saveImageLoad(tctR)
        End If

        dt = Nothing
    End Sub

    ''' <summary>
    ''' The date picker moves to the record's own date, which can differ from the date it was
    ''' searched by.
    ''' </summary>
    Private Sub saveImageLoad(tctR As ctRecord)
        dt_Ymd.Value = Dtrim(tctR.Ymd)

        ImageToImageXpress(tctR.imagePath)
    End Sub

    Private Sub ImageToImageXpress(imgPath As String)
        ' Dir returns an empty string for a missing file, so nothing changes and the earlier image
        ' stays on screen.
        If Dir(imgPath) <> "" Then
            '이미지 적용
            With frmJinryoImage.img_Chart
                ' The image is copied so the file is not left locked.
                Using fs As IO.FileStream = IO.File.OpenRead(imgPath), old_Image As New Bitmap(fs)
                    .Image = New Bitmap(old_Image)
                End Using
                .Refresh()

                Call ImageToClipBoard(cbPointer)
            End With
        End If
    End Sub

    Public Function ctReadFromAuto(ctAuto As Double, ByRef tctR As ctRecord) As Boolean
        Dim dt As New DataTable
        Dim sql As String

        ' Clearing first means that with no match the caller gets an empty record along with
        ' False.
        Call ctRecordClear(tctR)

        sql = ""
        sql += vbLf + "SELECT * "
        sql += vbLf + "FROM ct "
        ' ctAuto goes in as a bare number, for example 1234 gives WHERE ct_auto = 1234.
        sql += vbLf + "WHERE ct_auto = " & ctAuto & " "
        dt = My_SELECT(DbConnection, sql, WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            Dim dr As DataRow = dt.Rows(0)

            tctR = ctReadFromRs(dr)

            ctReadFromAuto = True
        Else
            ctReadFromAuto = False
        End If

        dt = Nothing
    End Function

    Public Sub ctRecordClear(ByRef tctR As ctRecord)
        tctR.Auto = 0
        tctR.Saup = ""
        tctR.Jinchal = ""
        tctR.Chart = ""
        tctR.Yuhyung = ""

        tctR.Ymd = ""
        tctR.Gubun = ""
        tctR.mcGubun = ""
        tctR.Dup = 0
        tctR.Path = ""
        tctR.imageFile = ""
        tctR.imagePath = ""
        tctR.Image = ""
        tctR.Etc1 = ""
        tctR.Etc2 = ""
        tctR.Etc3 = ""
        tctR.Etc4 = ""
        tctR.Etc5 = ""
        tctR.chartImageDir = ""
    End Sub

    Public Function ctReadFromRs(dR As DataRow) As ctRecord
        Dim tctR As ctRecord = Nothing

        Call ctRecordClear(tctR)


        tctR.Auto = dR.Item("ct_auto")
        ' Appending "" turns a DBNull field into an empty string before Trim. Val on ct_dup reads
        ' leading digits and gives 0 when there are none.
        tctR.Saup = Trim(dR.Item("ct_saup") & "")
        tctR.Jinchal = Trim(dR.Item("ct_jinchal") & "")
        tctR.Chart = Trim(dR.Item("ct_chart") & "")
        tctR.Yuhyung = Trim(dR.Item("ct_yuhyung") & "")

        tctR.Ymd = Trim(dR.Item("ct_ymd") & "")
        tctR.Gubun = Trim(dR.Item("ct_gubun") & "")
        tctR.mcGubun = Trim(dR.Item("ct_mcgubun") & "")
        tctR.Dup = Val(dR.Item("ct_dup"))
        tctR.Path = Trim(dR.Item("ct_path") & "")
        tctR.imageFile = Trim(dR.Item("ct_imagefile") & "")

        ' Both branches leave exactly one backslash between ChartImgDir and the folder named by
        ' Saup followed by the first four characters of Ymd.
        If Microsoft.VisualBasic.Right(WSREC.ChartImgDir, 1) = "\" Then
            tctR.chartImageDir = WSREC.ChartImgDir & tctR.Saup & Mid(tctR.Ymd, 1, 4) & "\"
        Else
            tctR.chartImageDir = WSREC.ChartImgDir & "\" & tctR.Saup & Mid(tctR.Ymd, 1, 4) & "\"
        End If

        ' With no imageFile, the file name is chart, ymd, yuhyung, jinchal and path joined
        ' together; otherwise path alone is the file name inside chartImageDir.
        If Trim(tctR.imageFile) = "" Then
            tctR.imagePath = tctR.chartImageDir & tctR.Chart & tctR.Ymd & tctR.Yuhyung & tctR.Jinchal & tctR.Path
        Else
            tctR.imagePath = tctR.chartImageDir & tctR.Path
        End If

        tctR.Image = ""
        tctR.Etc1 = Trim(dR.Item("ct_etc1") & "")
        tctR.Etc2 = Trim(dR.Item("ct_etc2") & "")
        tctR.Etc3 = Trim(dR.Item("ct_etc3") & "")
        tctR.Etc4 = Trim(dR.Item("ct_etc4") & "")
        tctR.Etc5 = Trim(dR.Item("ct_etc5") & "")

        ctReadFromRs = tctR
    End Function

    Private Sub ImageToClipBoard(cPointer As Long)
        ' Copies whatever image the child form is now showing.
        My.Computer.Clipboard.SetImage(frmJinryoImage.img_Chart.Image)
    End Sub

    Private Sub btn_mExit_Click(sender As Object, e As EventArgs) Handles btn_mExit.Click
        Me.Close()
    End Sub

    Private Sub com_BaseImage_DropDown(sender As Object, e As EventArgs) Handles com_BaseImage.DropDown
        DropBol = True
    End Sub
    Private Sub com_BaseImage_SelectedValueChanged(sender As Object, e As EventArgs) Handles com_BaseImage.SelectedValueChanged
        If DropBol = True Then
            ' The full path appears in the child's text box. The file is copied into a new Bitmap
            ' so it is not kept open.
            frmJinryoImage.txt_imgPath.Text = APPPATH & "\chartdata\" & com_BaseImage.Text

            Using fs As IO.FileStream = IO.File.OpenRead(APPPATH & "\chartdata\" & com_BaseImage.Text), old_Image As New Bitmap(fs)
                frmJinryoImage.img_Chart.Image = New Bitmap(old_Image)
            End Using
        End If
    End Sub
End Class
