' Stand-in for DevExpress.XtraTreeList.TreeList: a TreeView bound to a list of rows; each row becomes a node
' under the row whose key field equals its parent field, showing its visible fields. Selecting a node raises
' FocusedNodeChanged; GetFocusedRow gives the node's row.
Imports System.ComponentModel
Imports DevExpress.XtraTreeList.Columns

Namespace DevExpress.XtraTreeList
    Public Class TreeList
        Inherits TreeView
        Implements ISupportInitialize

        Private source As Object
        Private ReadOnly cols As New List(Of TreeListColumn)
        Private props As PropertyDescriptorCollection
        Private lastNode As TreeNode

        Public Event FocusedNodeChanged As FocusedNodeChangedEventHandler

        Public Sub New()
            HideSelection = False
            FullRowSelect = True
        End Sub

        Public Property KeyFieldName As String = "ID"
        Public Property ParentFieldName As String = "ParentID"
        Public ReadOnly Property OptionsView As New TreeListOptionsView
        Public ReadOnly Property OptionsBehavior As New TreeListOptionsBehavior
        Public Shadows ReadOnly Property Appearance As New TreeListAppearanceCollection

        Public ReadOnly Property Columns(fieldName As String) As TreeListColumn
            Get
                Return cols.FirstOrDefault(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property

        Public Property DataSource As Object
            Get
                Return source
            End Get
            Set(value As Object)
                source = value
                ' The tree is built only here, so later changes to the list appear only when
                ' DataSource is set again; DevExpress follows a binding list's changes.
                Bind()
            End Set
        End Property

        Public Function GetFocusedRow() As Object
            Return SelectedNode?.Tag
        End Function

        Private Sub Bind()
            BeginUpdate()
            Nodes.Clear()
            ' Columns are remade on each bind, so a hidden column shows again once DataSource is
            ' set again.
            cols.Clear()
            props = Nothing
            If source IsNot Nothing Then
                props = ListBindingHelper.GetListItemProperties(source)
                For Each p As PropertyDescriptor In props
                    cols.Add(New TreeListColumn(Me, p.Name))
                Next
                Dim byKey As New Dictionary(Of String, TreeNode)
                Dim made As New List(Of TreeNode)
                For Each row In DirectCast(ListBindingHelper.GetList(source), IEnumerable)
                    Dim node As New TreeNode(NodeText(row)) With {.Tag = row}
                    made.Add(node)
                    Dim key = FieldText(row, KeyFieldName)
                    If key <> "" AndAlso Not byKey.ContainsKey(key) Then byKey(key) = node
                Next
                For Each node In made
                    Dim parentNode As TreeNode = Nothing
                    Dim parentKey = FieldText(node.Tag, ParentFieldName)
                    If parentKey <> "" AndAlso byKey.TryGetValue(parentKey, parentNode) AndAlso parentNode IsNot node Then
                        parentNode.Nodes.Add(node)
                    Else
                        Nodes.Add(node)
                    End If
                Next
            End If
            EndUpdate()
            If Nodes.Count > 0 Then SelectedNode = Nodes(0) Else RaiseFocus(Nothing)
        End Sub

        Private Function FieldText(row As Object, field As String) As String
            Dim p = props?.Find(field, True)
            If p Is Nothing Then Return ""
            Dim v = p.GetValue(row)
            Return If(v Is Nothing OrElse IsDBNull(v), "", v.ToString())
        End Function

        Private Function NodeText(row As Object) As String
            ' Key and parent fields never show in the text, even when visible, and empty values
            ' are dropped.
            Dim parts = cols.Where(Function(c) c.Visible AndAlso
                                       Not String.Equals(c.FieldName, KeyFieldName, StringComparison.OrdinalIgnoreCase) AndAlso
                                       Not String.Equals(c.FieldName, ParentFieldName, StringComparison.OrdinalIgnoreCase)) _
                            .Select(Function(c) FieldText(row, c.FieldName)).Where(Function(s) s <> "")
            Return String.Join(" ", parts)
        End Function

        Friend Sub RefreshNodeTexts()
            RefreshTexts(Nodes)
        End Sub

        Private Sub RefreshTexts(list As TreeNodeCollection)
            For Each n As TreeNode In list
                n.Text = NodeText(n.Tag)
                RefreshTexts(n.Nodes)
            Next
        End Sub

        Protected Overrides Sub OnAfterSelect(e As TreeViewEventArgs)
            MyBase.OnAfterSelect(e)
            RaiseFocus(e.Node)
        End Sub

        Private Sub RaiseFocus(node As TreeNode)
            Dim old = lastNode
            lastNode = node
            RaiseEvent FocusedNodeChanged(Me, New FocusedNodeChangedEventArgs(old, node))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
