' Holds the column-layout, checkbox-saving and record-type code for the vital sign control. Column
' settings are loaded into sprVital and sprVitalHis through cls스프레드칼럼수정, and the column-move menu
' item reloads both grids after its editor closes. Option Strict Off is required because
' SaveCheckBox reads Checked from a parameter typed Object, which needs late binding.
Option Strict Off
Option Explicit On

Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread.CellType
Imports DevComponents.DotNetBar.SuperGrid
Imports DevComponents.DotNetBar.SuperGrid.Style
Imports DevComponents
Imports FarPoint.Win.Spread
Imports cspControls
Imports cspModCommon.modCommon
Imports cspModComSpread.ModComSpread
Imports cspModCommon
Imports cspModels.Cs2002
Imports System.Windows.Forms.DataVisualization.Charting
Imports FarPoint.Excel
Imports cspModels
Partial Public Class frmVital
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Reloads saved column settings into both the current grid and the history grid, and is run
    ''' again after column editing.
    ''' </summary>
    Private Sub SpreadColumnSetting()
        cls스프레드칼럼수정.SettingLoad(sprVital, Nothing)
        cls스프레드칼럼수정.SettingLoad(sprVitalHis, Nothing)
    End Sub

    ''' <summary>
    ''' The Checked member is resolved at run time, so an object without it fails only when this
    ''' runs. When checked, the Code and Myung pair goes to clsBaseList.Replace, and otherwise to
    ''' Delete.
    ''' </summary>
    Public Sub SaveCheckBox(chkBox As Object, Code As String, Myung As String)
        If chkBox.Checked Then
            clsBaseList.Replace(Code, Myung)
        Else
            clsBaseList.Delete(Code, Myung)
        End If
    End Sub

    ''' <summary>
    ''' Passes the menu's Tag to the editor and then reloads both grids, because the Tag alone does
    ''' not tell this handler which grid changed.
    ''' </summary>
    Private Sub 열위치변경_Click(sender As Object, e As EventArgs) Handles 열위치변경.Click

        cls스프레드칼럼수정.FormLoad(CellContextMenu.Tag, Nothing)

        SpreadColumnSetting()
    End Sub

    ''' <summary>
    ''' One vital sign row, in which Auto is the only numeric field. As a structure it is copied on
    ''' assignment, so changing a copy leaves the original unchanged.
    ''' </summary>
    Public Structure vitalSignRecord
        Public Auto As Double
        Public Saup As String
        Public Chart As String
        Public Ibymd As String
        Public Ymd As String
        Public Time As String
        Public Teymd As String
        Public Yuhyung As String
        Public bsCode As String
        Public Jinchal As String
        Public Suname As String
        Public Jumin As String
        Public Nurse As String
        Public Weymd As String
        Public Hulap1 As String
        Public Hulap2 As String
        Public Maekbak As String
        Public Cheon As String
        Public Hohup As String
        Public Weight As String
        Public Height As String
        Public Bmi As String
        Public inTake As String
        Public Urine As String
        Public Stools As String
        Public Fluids As String
        Public Blood As String
        Public Aspiration As String
        Public Drainage As String
        Public Vomitus As String
        Public USERNAME As String
        Public Glucose As String
        Public SPO2 As String
        Public Etc1 As String
        Public Etc2 As String
        Public Etc3 As String
        Public Etc4 As String
        Public Etc5 As String
        Public Dc As String
        Public inDate As String
        Public Update As String
        Public dcDate As String
        Public upUser As String
        Public dcUser As String
        Public inSign As String
        Public upSign As String
        Public dcSign As String
        Public inCert As String
        Public upCert As String
        Public dcCert As String
        Public Etc6 As String
        Public Etc7 As String
        Public Etc8 As String
        Public Etc9 As String
        Public Etc10 As String
        Public Shift As String
        Public FIbymd As String
        Public Sex As String
        Public Nai As String
    End Structure

    ''' <summary>
    ''' Every array field is Nothing until it is sized with ReDim or assigned, so indexing one
    ''' before that throws.
    ''' </summary>
    Private Structure vsTimeRecord
        Public bpLow() As String
        Public bpHigh() As String
        Public Temperature() As String
        Public Pulse() As String
        Public Respire() As String
        Public Urine() As String
        Public Stool() As String
        Public Drainage() As String
        Public vsTime() As String
        Public NurseSign() As String
        Public Glucose() As String
        Public bstTime() As String
    End Structure

End Class
