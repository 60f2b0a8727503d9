' Sets up a user control that lists records in the sprHistory grid. FirstSetting stores the
' caller's context in fields. The JR and Hanbang properties read that context from Public_Main
' when it is set, and fall back to those fields otherwise. The constructor clears the grid, fills
' the filter combo and hooks grid events so that ImagesDisplay reruns whenever the visible rows
' change.
Imports cspCalculateStructure
Imports cspModCommon
Imports cspModComSpread
Imports cspVarSetup

Partial Public Class frmHistorys
    Inherits System.Windows.Forms.UserControl

    Public WithEvents chkHanbang As DevComponents.DotNetBar.Controls.CheckBoxX
    Public WithEvents cmbWeibgu As DevComponents.DotNetBar.Controls.ComboBoxEx

    ''' <summary>
    ''' Both Load handlers set this to True once the control has loaded.
    ''' </summary>
    Dim FormLoadChk As Boolean = False
    ReadOnly Property IPublicMain As IPublicMain
        Get
            Return Public_Main
        End Get
    End Property

    ''' <summary>
    ''' JR and Hanbang read these fields only while Public_Main is Nothing, so in that case this
    ''' call must come before either property is read.
    ''' </summary>
    Public Sub FirstSetting(mUsrR As clsVarSetup.userRecord, saup As String, chart As String, ymd As String, weibgu As String, jinchal As String, Optional hanbang As Boolean = False)
        _mUsrR = mUsrR

        _JR.Saup = saup
        _JR.Chart = chart
        _JR.Ymd = ymd
        _JR.Weibgu = weibgu
        _JR.Jinchal = jinchal

        _hanbang = hanbang
    End Sub


    Public Sub New()
        Me.InitializeComponent()
        TxtSelectALL(txtMyung.TextBoxX)
        ' Setting RowCount to 0 clears the grid before any rows are loaded.
        With sprHistory.Sheets(0)
            .RowCount = 0
            .Columns("병실정보").Visible = BaseListR.EMR인증.사용
        End With

        cmbWeibgu.Items.Add("0 전체")
        cmbWeibgu.Items.Add("1 입원")
        cmbWeibgu.Items.Add("2 외래")
        ' Index 0 selects the first item added.
        cmbWeibgu.SelectedIndex = 0


        Try
            modComSpread.SpreadSetCursor(Me)
            ' Handlers run in the order they were added, so this shared handler runs before the
            ' ImagesDisplay lambda attached to ButtonClicked below.
            AddHandler sprHistory.ButtonClicked, AddressOf cspModComSpread.modComSpread.sNode_FindContinueButtonClickedEvent

            AddHandler sprHistory.TopChange, Sub(sender, e)
                                                 ImagesDisplay()
                                             End Sub

            AddHandler sprHistory.RowHeightChanged, Sub(sender, e)
                                                        ImagesDisplay()
                                                    End Sub
            AddHandler sprHistory.SizeChanged, Sub(sender, e)
                                                   ImagesDisplay()
                                               End Sub
            AddHandler sprHistory.ButtonClicked, Sub(sender, e)
                                                     ImagesDisplay()
                                                 End Sub
            Environment_Setting()
        Catch

        End Try

    End Sub

#Region " Window Live Handler "

    Private Sub frmHistory_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        FormLoadChk = True
    End Sub

    Private Sub frmHistorys_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        FormLoadChk = True
    End Sub

#End Region

    Private ReadOnly Property JR As clsCalculateStructure.jrRecord
        Get
            ' A Nothing result is replaced by an empty jrRecord, so callers never receive Nothing.
            Dim a = If(Public_Main Is Nothing, _JR, Public_Main.JR)
            If a Is Nothing Then
                Return New clsCalculateStructure.jrRecord
            Else
                Return a
            End If
        End Get
    End Property

    Private ReadOnly Property Hanbang As Boolean
        Get
            Dim a As Boolean = chkHanbang.Checked

            ' When the base flag is True, the checkbox value is inverted: a checked box with flag
            ' True gives False.
            If CBool(If(Public_Main Is Nothing, _hanbang, Public_Main.Hanbang)) Then
                a = Not a
            End If

            Return a
        End Get
    End Property

End Class
