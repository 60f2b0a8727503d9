' Fills the jsRecord in _saveJs from _currentRecord and returns it. It runs three steps in order:
' a doctor lookup by Ymd and Jinchal, Result from frmSkCodes.GetResult on Yuhyung and Weibgu, and
' Kwamok from GetKwamok with the record and its prior Kwamok. kcRecord holds Auto, Chart, Ymd and
' kcTime.
Partial Public Class frmSkCodes
    Inherits System.Windows.Forms.UserControl

    Partial Public Class BatchOrderJsSave

        Function GetJsRecord() As cspCalculateStructure.clsCalculateStructure.jsRecord
            TryGetValueDoctor()
            TryGetValueResult()
            TryGetValueKwamok()

            Return _saveJs
        End Function

        Private Function TryGetValueDoctor() As Boolean
            Dim DoctorModel As List(Of cspModCommon.DoctorModel) =
                cspModCommon.DoctorData.GetList(
                    "doctor_meonheo, doctor_kind",
                    cspModCommon.DoctorData.GetWhereSql_InDoctor(_currentRecord.Ymd, _currentRecord.Jinchal))

            ' Only the first matching doctor is used. With no match, Js3 and Js4 keep their
            ' earlier values, and GetJsRecord ignores the False result.
            If DoctorModel.Count > 0 Then
                _saveJs.Js3 = DoctorModel(0).kind
                _saveJs.Js4 = DoctorModel(0).meonheo
                Return True
            Else
                Return False
            End If
        End Function

        Private Sub TryGetValueResult()
            _saveJs.Result = frmSkCodes.GetResult(_currentRecord.Yuhyung, _currentRecord.Weibgu, Nothing)
        End Sub

        Private Sub TryGetValueKwamok()
            _saveJs.Kwamok = GetKwamok(_currentRecord, _saveJs.Kwamok)
        End Sub

    End Class

    Public Structure kcRecord
        Public Auto As Integer
        Public Chart As String
        Public Ymd As String
        Public kcTime As String
    End Structure
End Class
