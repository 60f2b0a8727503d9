' Stand-in for DevComponents.DotNetBar.Controls.RichTextBoxEx: a RichTextBox with the DotNetBar border style.
Namespace DevComponents.DotNetBar.Controls
    Public Class RichTextBoxEx
        Inherits System.Windows.Forms.RichTextBox

        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle

        ''' <summary>The rich text, its characters above 127 written as RTF's \uN? (see UnicodeRtf), so that a Korean note
        ''' stored and set again reads as written; a rich text set is read as given.</summary>
        Public Shadows Property Rtf As String
            Get
                Return cspModCommon.modCommon.UnicodeRtf(MyBase.Rtf, Text)
            End Get
            Set(value As String)
                MyBase.Rtf = value
            End Set
        End Property
    End Class
End Namespace
