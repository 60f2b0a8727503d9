' Carries the inputs for one prescription line as plain public fields, grouping dosage counts,
' order flags, text codes, an hCheopDataRecord and a DuplicateHelper into one object.
Imports cspCalculateStructure.clsCalculateStructure

Namespace Prescription.Models
Public Class SprInputDto
    ''' <summary>
    ''' Apart from row, every field starts at its type default of Nothing, 0 or False.
    ''' </summary>
    Public ysCode As String
    ''' <summary>
    ''' -1 lies below the first row number, so it marks that no row has been assigned.
    ''' </summary>
    Public row As Integer = -1 '처방행은 1부터 시작된다.
    Public orderChk As String
    Public chongto As Integer
    Public ilto As Double
    Public haesu As Integer
    Public yongbup As String
    Public yewe As String
    Public gu As String
    Public both As Boolean
    Public mcChongto As Integer
    Public mcChongto1 As Integer
    Public reRead As Boolean
    Public gsChk As String
    Public dup As Integer
    Public mcYes As Boolean
    Public hisYes As Boolean
    Public jyAuto As Double  'auto 번호 double로 변환
    Public mdpGubun As String
    Public mdpCode As String
    Public notIRInsert As Boolean
    Public mcSeq As Integer
    Public ddChamgo As String
    Public basis As String
    Public seCode As String
    Public chim As String
    Public hyul1 As String
    Public hyul2 As String
    Public hyul3 As String
    Public exTend As String
    Public jxChamgo As String
    Public korMyung As String
    Public HotMcBool As Boolean
    Public ChChamgo As String
    Public FixMyung As String
    ''' <summary>
    ''' CheopData holds an hCheopDataRecord, such as the one HCheopDataRepository.GetRecordWithList
    ''' builds.
    ''' </summary>
    Public CheopData As hCheopDataRecord
    Public pulv As String
    Public jGubun As String
    Public gubun As String
    Public mcChongtoFix As Boolean
    Public junyongMyung As String
    Public kind As String
    Public inputNs As Boolean
    Public oneDose As String
    Public interval As String
    Public maxHaesu As String
    Public pojang As String
    Public HotkeyChongtoFix As String
    Public DuplicateHelper As DuplicateHelper
End Class
End Namespace
