' Stand-in for DevExpress.XtraEditors.Repository.RepositoryItemDateEdit: the settings of a date editor; the
' display format is put on the owning date picker.
Imports DevExpress.Utils

Namespace DevExpress.XtraEditors.Repository
    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemButtonEdit

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Public Sub New(owner As Control)
            MyBase.New(owner)
            DisplayFormat.Changed = Sub()
                                        Dim p = TryCast(owner, DateTimePicker)
                                        If p Is Nothing OrElse DisplayFormat.FormatString = "" Then Return
                                        p.Format = DateTimePickerFormat.Custom
                                        p.CustomFormat = DisplayFormat.FormatString
                                    End Sub
        End Sub

        Public ReadOnly Property DisplayFormat As New FormatInfo
        ''' <summary>
        ''' Ignored here: the picker edits in DisplayFormat, while DevExpress switches to EditFormat
        ''' during editing.
        ''' </summary>
        Public ReadOnly Property EditFormat As New FormatInfo
        Public ReadOnly Property CalendarTimeProperties As New RepositoryItemButtonEdit
    End Class
End Namespace
