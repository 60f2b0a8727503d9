' Stand-in for the base of the FarPoint Spread cell types (FarPoint.Win.Spread.CellType): the grid asks a
' cell's type how to show its value and how to take an edited text back.
Namespace FarPoint.Win.Spread.CellType
    ''' <summary>How the grid edits a cell of a type.</summary>
    Public Enum CellEditKind
        Text
        Check
        Combo
        Button
        None
    End Enum

    Public MustInherit Class BaseCellType
        Implements ICloneable

        ''' <summary>How the grid shows and edits cells of this type.</summary>
        Public Overridable ReadOnly Property EditKind As CellEditKind
            Get
                Return CellEditKind.Text
            End Get
        End Property

        ''' <summary>The items a combo cell offers.</summary>
        Public Overridable ReadOnly Property EditItems As String()
            Get
                Return New String() {}
            End Get
        End Property

        ''' <summary>The text the grid shows for a value.</summary>
        Public Overridable Function FormatValue(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            Return value.ToString()
        End Function

        ''' <summary>The value the cell keeps for a text the user typed.</summary>
        Public Overridable Function ParseText(text As String) As Object
            Return text
        End Function

        ''' <summary>A control of the cell type's own to edit a cell with, filled for this type; Nothing lets the
        ''' grid use its usual editor for EditKind.</summary>
        Public Overridable Function CreateEditingControl() As System.Windows.Forms.Control
            Return Nothing
        End Function

        Public Overridable Function Clone() As Object Implements ICloneable.Clone
            Return MemberwiseClone()
        End Function
    End Class
End Namespace
