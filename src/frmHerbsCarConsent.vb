' Declares the designer half of a Windows Forms consent form: panels, a spreadsheet, paired
' agreement radio buttons, text boxes, a signature picture, buttons, a check-all box, and the
' Friend fields Chart, Ymd, addConsent and musrR. Because the controls are WithEvents fields, any
' Handles clause in the class follows whichever instance a field holds. The constructor must run
' before any control is used, and Dispose releases the component container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmHerbsCarConsent
    Inherits System.Windows.Forms.Form

    '디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlRight As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlFill As DevExpress.XtraEditors.PanelControl
    Friend WithEvents sprForm As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprForm_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grpUnder14 As System.Windows.Forms.GroupBox
    Friend WithEvents grpConsent4 As GroupBox
    ''' <summary>
    ''' Each agreement item is a 동의 / 동의않음 radio-button pair. Radio buttons that share a container
    ''' are mutually exclusive, so each pair holds one answer.
    ''' </summary>
    Friend WithEvents opt민감정보제3자제공_동의않음 As RadioButton
    Friend WithEvents opt민감정보제3자제공_동의 As RadioButton
    Friend WithEvents grpConsent3 As GroupBox
    Friend WithEvents opt개인정보제3자제공_동의않음 As RadioButton
    Friend WithEvents opt개인정보제3자제공_동의 As RadioButton
    Friend WithEvents grpConsent2 As GroupBox
    Friend WithEvents opt민감정보_동의않음 As RadioButton
    Friend WithEvents opt민감정보_동의 As RadioButton
    Friend WithEvents grpConsent1 As GroupBox
    Friend WithEvents opt개인정보_동의않음 As RadioButton
    Friend WithEvents opt개인정보_동의 As RadioButton
    Friend WithEvents btnOk As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label2 As Label
    Friend WithEvents txtRelation As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label3 As Label
    Friend WithEvents txtGuardTel As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label1 As Label
    Friend WithEvents txtGuardName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label8 As Label
    Friend WithEvents grpSign As GroupBox
    Friend WithEvents imgSign As PictureBox
    Friend WithEvents btnSignClear As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSign As DevComponents.DotNetBar.ButtonX
    Friend WithEvents grpConsent5 As GroupBox
    ''' <summary>
    ''' optSign0 to optSign2 form a three-way choice. Within one container, only one of them can be
    ''' checked.
    ''' </summary>
    Friend WithEvents optSign2 As RadioButton
    Friend WithEvents optSign1 As RadioButton
    Friend WithEvents optSign0 As RadioButton
    Friend WithEvents btnPadSetup As DevComponents.DotNetBar.ButtonX
    Friend WithEvents opt법정대리인_동의않음 As RadioButton
    Friend WithEvents opt법정대리인_동의 As RadioButton
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnPrint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents chkCheckAll As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' These fields have no initializer, so Chart and Ymd start as Nothing and addConsent starts as
    ''' False until they are assigned.
    ''' </summary>
    Friend Chart As String
    Friend Ymd As String
    Friend addConsent As Boolean
    Friend musrR As pelnodexVarSetup.clsVarSetup.userRecord

    Dim hccR As pelnodexModCommon.clsHerbsCarStructure.herbsCarConsentRecord

    ''' <summary>
    ''' Every WithEvents control field stays Nothing until InitializeComponent assigns it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, the call comes from the finalizer, so managed objects are
            ' skipped. The components field is Nothing if no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally ensures the base form is disposed even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
