' Stand-in for the maker's ConvenientLib.WinForm.Utils.ControlUtils: finding controls in a control tree.
Namespace ConvenientLib.WinForm.Utils
    Public Class ControlUtils
        ''' <summary>Every control of type T under parent (at any depth), in tree order; empty when parent is Nothing.</summary>
        Public Shared Function FindControls(Of T As Control)(parent As Control) As List(Of T)
            Dim found As New List(Of T)
            If parent Is Nothing Then Return found
            For Each c As Control In parent.Controls
                If TypeOf c Is T Then found.Add(DirectCast(c, T))
                found.AddRange(FindControls(Of T)(c))
            Next
            Return found
        End Function
    End Class
End Namespace
