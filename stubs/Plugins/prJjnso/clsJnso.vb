' Stand-in for the COM class prJjnso.clsJnso (made by CreateObject): the findings picker of the reading screens. It
' shows this project's findings (so) and hands the chosen one back as cspSeek's picker does.
Imports System.Runtime.InteropServices

Namespace prJjnso
    <ProgId("prJjnso.clsJnso")>
    Public Class clsJnso
        ''' <summary>Where the caller asks the picker to open (twips from the screen's left and top).</summary>
        Public Property Jnleft As Integer
        Public Property Jntop As Integer

        ''' <summary>A finding of kind gubun: its code after a two-character kind prefix, "" when none is chosen.</summary>
        Public Sub Sosearch(wsRec As Object, conn As Object, gubun As String, ByRef text As String)
            Call New cspSeek.clsSeek().Sosearch(wsRec, conn, gubun, text)
        End Sub
    End Class
End Namespace
