' Prepares the order sub-form on load: it sets the spread cursor, fills the acupuncture code
' combo, registers a Dapper type map, and then calls selectCodeList. The date of the current visit
' record, read through Public_Main, decides which set of combo codes applies. The Chuna tab is
' shown or hidden from the clinic setting, a linkage flag and the treating doctor's etc9 flag.
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon
Imports cspModComSpread
Imports FarPoint.Win.Spread

Partial Public Class frmHsubOrder
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Reads Public_Main on every access, so it always reflects the record that is currently shared
    ''' there.
    ''' </summary>
    Private ReadOnly Property CurrentJr As cspCalculateStructure.clsCalculateStructure.jrRecord
        Get
            Return Public_Main.JrX
        End Get
    End Property

    Private ReadOnly Property CurrentWj As cspCalculateStructure.clsCalculateStructure.wjtRecord
        Get
            Return Public_Main.WjX
        End Get
    End Property

    Private Sub VisibleTabPageOfChuna()
        Dim mDror As DoctorModel

        ' With no chart loaded, the doctor lookup is skipped and the tab keeps its current
        ' visibility.
        If CurrentJr.Chart <> "" Then
            mDror = DoctorData.GetModel("*", DoctorData.GetWhereSql_InDoctor(CurrentJr.Ymd, Public_Main.JinchalX))
            tabp추나.PageVisible = modCommon.WSREC.UseChuna = "Y" AndAlso
            BaseListData.연동관련.한방추나요법 AndAlso
            mDror.etc9 = "1"
        End If
    End Sub

    Private Sub frmHsubOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        modComSpread.SpreadSetCursor(Me)
        Environment_Setting()
        selectCodeList()
    End Sub

    Public Sub Environment_Setting()
        Dim bforYmd As String = ""
        ' An empty visit date falls back to today, so a code set is still chosen.
        If CurrentJr.Ymd = "" Then
            bforYmd = Format(DateTime.Now, "yyyyMMdd")
        Else
            bforYmd = CurrentJr.Ymd
        End If

        Dim results As New Dictionary(Of String, String)

        ' yyyyMMdd strings sort in date order, so the string comparison acts as a date comparison.
        ' For example, "20170630" falls below the cutoff and gets the older ten-entry list.
        If Trim(bforYmd) >= "20170701" Then
            results.Add("40121", "분구침술-이침술")
            results.Add("40122", "분구침술-두침술")
            results.Add("40123", "분구침술-족침술")
            results.Add("40124", "분구침술-수침술")
            results.Add("40125", "분구침술-수지침술")
            results.Add("40126", "분구침술-면침술")
            results.Add("40127", "분구침술-비침술")
            results.Add("40128", "분구침술-완과침술")
            results.Add("40129", "분구침술-기타")
            results.Add("40131", "기타-피내침술")
            results.Add("40132", "기타-피부침술")
            results.Add("40133", "기타-자석침술")
            results.Add("40134", "기타-기타")
        Else
            results.Add("40121", "이침")
            results.Add("40122", "두침")
            results.Add("40123", "족침")
            results.Add("40124", "수침")
            results.Add("40125", "수지침")
            results.Add("40126", "면침")
            results.Add("40127", "비침")
            results.Add("40128", "완과침")
            results.Add("40132", "피부침")
            results.Add("40133", "자석침")
        End If

        ' The combo stores the code (Key) and shows the label (Value); SelectedIndex -1 leaves
        ' nothing preselected.
        Dim source As New BindingSource(results, Nothing)
        With com_Hyul8
            .DataSource = source
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = -1
        End With

        ' This runs before the load handler calls selectCodeList.
        DapperMapper.SetTypeMap(New Type() {GetType(HYSJ)})
    End Sub

End Class
