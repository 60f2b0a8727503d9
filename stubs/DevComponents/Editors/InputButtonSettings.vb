' Stand-in for DevComponents.Editors.InputButtonSettings: the settings of one button of an input control
' (drop-down, clear, custom, free text). The owning control lays out its buttons again when one changes.
Namespace DevComponents.Editors
    Public Class InputButtonSettings
        Friend Changed As Action
        Private mVisible As Boolean
        Private mText As String = ""
        Private mSymbol As String = ""

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(v As Boolean)
                mVisible = v
                Changed?.Invoke()
            End Set
        End Property

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(v As String)
                mText = If(v, "")
                Changed?.Invoke()
            End Set
        End Property

        Public Property Symbol As String
            Get
                Return mSymbol
            End Get
            Set(v As String)
                mSymbol = If(v, "")
                Changed?.Invoke()
            End Set
        End Property

        ' DevComponents.DotNetBar.eShortcut / eSymbolSet: held as set.
        Public Property Shortcut As Object
        Public Property SymbolSet As Object
        Public Property Enabled As Boolean = True
        Public Property Tooltip As String = ""

        ' What a stand-in button shows: the text, else the symbol when it is a plain character, else an ellipsis.
        Friend ReadOnly Property Caption As String
            Get
                If mText <> "" Then Return mText
                If mSymbol <> "" AndAlso AscW(mSymbol(0)) < &HE000 Then Return mSymbol
                Return "…"
            End Get
        End Property
    End Class
End Namespace
