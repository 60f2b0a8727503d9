' Partial declaration of a DotNetBar OfficeForm that holds its designer-created buttons, checkbox,
' text box, numeric spinner and panel, plus form-level state fields. Dispose frees the designer
' component container before handing off to the base form.
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Windows.Forms
Imports cspCalculateStructure.clsCalculateStructure
Imports cspVarSetup.clsVarSetup

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmCheopData
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the component container
        ' throws.
        Try
            ' Components are released only on an explicit Dispose (disposing True), and are
            ' skipped when no container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btn처방방제분류 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn변증코드 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn사고접수번호별내역 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn환자별내역 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnConsent As DevComponents.DotNetBar.ButtonX
    Friend WithEvents chk탕전료사용 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents lblTYsCode As Label
    Friend WithEvents txtTYsCode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnReason As DevComponents.DotNetBar.ButtonX
    Friend WithEvents iiCheop As NumericUpDown
    Friend WithEvents Panel2 As Panel

#Region "변수"
    Dim _currentUser As userRecord
    Dim FormloadChk As Boolean

    ''' <summary>
    ''' This is the only Public field in this part, so it can be read or assigned from outside the
    ''' form.
    ''' </summary>
    Public CheopRecord As hCheopDataRecord
    Dim Seq As Integer
    Dim bSeq As Integer
    Dim JrData As jrRecord
    Dim WjtDetail As wjtRecord
    Dim IttDetail As ittRecord
    ''' <summary>
    ''' Declared without a size, this array stays Nothing until it is assigned.
    ''' </summary>
    Dim JsRecords() As jsRecord
    Dim isNewHerbs As Boolean

#End Region
End Class
