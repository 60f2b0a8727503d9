' Loads a code-to-Color dictionary once at construction and answers lookups from it until
' disposed.
Imports cspModCommon

Public Class YsColorManager
    Implements IDisposable
    Private disposedValue As Boolean

    Private _ysColorDict As Dictionary(Of String, Color)
    Public Sub New(pgName As String, jinchal As String, hanbang As Boolean)
        ' The jinchal value is passed only when BaseListR.진료실색지정 is set and pgName ends in "진료실";
        ' otherwise an empty string is used.
        Dim jc As String = If(BaseListR.진료실색지정 AndAlso Right(pgName, 3) = "진료실", jinchal, "")
        _ysColorDict = YsColorRepository.GetDictOfColor(jc, hanbang)
    End Sub
    Public Function GetColor(ysCode As String) As Color
        Dim clr As Color = New Color()
        _ysColorDict.TryGetValue(ysCode, clr)
        ' A missing code leaves the default Color. Both that and Black return Nothing, so callers
        ' get a value only for a distinct stored color.
        If clr <> Nothing AndAlso clr <> Color.Black Then
            Return clr
        Else
            Return Nothing
        End If
    End Function
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            ' Afterwards the dictionary is Nothing, so GetColor must not be called once disposed.
            _ysColorDict.Clear()
            _ysColorDict = Nothing

            disposedValue = True
        End If
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        ' 이 코드를 변경하지 마세요. 'Dispose(disposing As Boolean)' 메서드에 정리 코드를 입력합니다.
        Dispose(disposing:=True)
        GC.SuppressFinalize(Me)
    End Sub

End Class
