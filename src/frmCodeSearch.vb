' Partial form class that releases its component container on disposal, holds per-instance string
' and flag fields, and calls InitializeComponent from its constructor.
Imports ComBase
Imports ComBase.Controls
Imports System.Runtime.InteropServices
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports DevComponents.DotNetBar.SuperGrid
Imports DevComponents.DotNetBar
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports DevExpress.XtraLayout
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.Utils.Drawing
Imports cspModels
Imports cspModCommon.Models
Imports cspModCommon.Interfaces
Imports Newtonsoft.Json
Imports cspModels.JsonModels
Imports cspModels.Adam

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCodeSearch
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, not on finalization, and only
            ' when the container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally ensures base disposal still runs if releasing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl

    Public Public_Main As Object
    ''' <summary>
    ''' These string fields start as empty strings rather than Nothing.
    ''' </summary>
    Dim SearchText As String = ""
    Dim hCode As String = ""
    Dim MIDTABLE As String = ""
    Dim SKTABLE As String = ""
    Dim SKQTABLE As String = ""
    Dim _drugTable As String = ""
    Dim KTTABLE As String = ""
    Dim MCETABLE As String = ""
    Dim MCCTABLE As String = ""
    Dim MCTABLE As String = ""
    Dim YsTable As String = ""
    Dim FormLoadChk As Boolean = False


    ''' <summary>
    ''' Unlike the strings above, this field has no initializer and stays Nothing until assigned.
    ''' </summary>
    Dim fGubun As String

    Dim canTopChange As Boolean

    ''' <summary>
    ''' Field initializers above run before this body, so they are already set when
    ''' InitializeComponent is called.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
