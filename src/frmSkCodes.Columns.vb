Imports cspModCommon
Imports FarPoint.Win.Spread

''' <summary>
''' Finds a column of a sheet by its tag, for the diagnosis panel's column lookups.
''' </summary>
Public Delegate Function ColHeaderTagFunc(Of T, TResult)(ColHeaderTag As T) As TResult

''' <summary>
''' The sheet whose columns 주상병으로이동 looks up by tag.
''' </summary>
Friend Class ColumnIndexLookup5
    Inherits SheetColumnTagResolver
End Class

''' <summary>
''' The sheet whose columns 면허변경 looks up by tag.
''' </summary>
Friend Class ColumnIndexLookup6
    Inherits SheetColumnTagResolver
End Class

''' <summary>
''' The first day (yyyyMMdd) from which KcRead counts a basic exam as recent.
''' </summary>
Friend Class KcDisplayContext
    Public StartYmd As String
    Public Function IsOnOrAfterStart(kc As KcModel) As Boolean
        Return kc.ymd >= StartYmd
    End Function
End Class

Partial Public Class frmSkCodes
    ''' <summary>
    ''' The index of the diagnosis sheet's column with this tag.
    ''' </summary>
    Private Function ColNumResolve(ColHeaderTag As String) As Integer
        Return SkSpread.Sheets(0).Columns(ColHeaderTag).Index
    End Function
End Class
