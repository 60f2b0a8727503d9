' Stand-in for FarPoint.Win.Spread.SheetViewCollection: the sheets of a grid, by index or by sheet name.
Namespace FarPoint.Win.Spread
    Public Class SheetViewCollection
        Inherits System.Collections.ObjectModel.Collection(Of SheetView)

        Private ReadOnly _owner As FpSpread

        Friend Sub New(owner As FpSpread)
            _owner = owner
        End Sub

        Public Sub AddRange(sheets As SheetView())
            For Each s In sheets
                Add(s)
            Next
        End Sub

        ''' <summary>The sheet with the name; Nothing when none.</summary>
        Default Public Overloads ReadOnly Property Item(name As String) As SheetView
            Get
                Return Me.FirstOrDefault(Function(s) s.SheetName = name)
            End Get
        End Property

        Public Property Count As Integer
            Get
                Return MyBase.Count
            End Get
            Set(value As Integer)
                While MyBase.Count < value
                    Add(New SheetView("Sheet" & (MyBase.Count + 1)))
                End While
                While MyBase.Count > value
                    RemoveAt(MyBase.Count - 1)
                End While
            End Set
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As SheetView)
            MyBase.InsertItem(index, item)
            item.Owner = _owner
            _owner?.SheetsChanged()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As SheetView)
            MyBase.SetItem(index, item)
            item.Owner = _owner
            _owner?.SheetsChanged()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).Owner = Nothing
            MyBase.RemoveItem(index)
            _owner?.SheetsChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each s In Me
                s.Owner = Nothing
            Next
            MyBase.ClearItems()
            _owner?.SheetsChanged()
        End Sub
    End Class
End Namespace
