' Extends IPublicMainSchedule, so implementers also expose ScheduleX. Holds a jrRecord and a
' wjtRecord through the read-write JrX and WjX properties, and exposes a FarPoint FpSpread and a
' RichTextBox. The Read_* methods take a CallVariableModel, except Read_History, which takes a
' ddRecord.
Imports cspCalculateStructure.clsCalculateStructure
Imports cspCalculateStructure.clsCalculateStructure.wjtRecord
Imports FarPoint.Win.Spread
Imports ComPublic.Prescription.Models
Imports cspModCommon

Public Interface IPublicMain
    Inherits IPublicMainSchedule

    Property JrX As jrRecord
    Property WjX As wjtRecord
    ReadOnly Property CbSpread As FarPoint.Win.Spread.FpSpread

    ''' <summary>
    ''' Same name and type as IPublicMainVar.JinchalX, but IPublicMain does not inherit that
    ''' interface.
    ''' </summary>
    ReadOnly Property JinchalX As String
    Function SprInputX(ByVal dto As SprInputDto) As wysRecord
    Sub CbSkX(dto As CBSKDto)

    ''' <summary>
    ''' tewonYakTrue is ByRef, so the implementer writes a result back into the caller's variable.
    ''' </summary>
    Sub LeaveRowX(ByVal jr As jrRecord, ByVal NotGaesan As Boolean, ByRef tewonYakTrue As Boolean)

    Sub Read_Mc(var As CallVariableModel)
    Sub Read_Code(var As CallVariableModel)
    Sub Read_McSk(var As CallVariableModel)
    Sub Read_YakCode(var As CallVariableModel)
    ''' <summary>
    ''' Allcancel and AllYes are optional ByRef flags, and a caller that omits them gets nothing
    ''' back; dd is False when omitted.
    ''' </summary>
    Sub Read_History(ByVal ddR As ddRecord, Optional ByRef Allcancel As Boolean = False, Optional dd As Boolean = False, Optional ByRef AllYes As Boolean = False)
    ReadOnly Property TxtJungsang As RichTextBox
    Sub SetSelectedTab_당일증상()
    ReadOnly Property SetSelected_Consult답변일시
End Interface
