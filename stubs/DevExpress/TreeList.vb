' Stands in for the DevExpress WinForms tree list (DevExpress.XtraTreeList), which no registry serves:
' only the members the suite's files use, written from those callers. Nodes hold one value per column
' (read and written by column index, field name or column); the list shows its root nodes as rows
' of a grid, with a check box for a column of UnboundType Boolean.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes

Namespace DevExpress.XtraTreeList.Data

    Public Enum UnboundColumnType
        Bound = 0
        [Integer] = 1
        [Decimal] = 2
        DateTime = 3
        [String] = 4
        [Boolean] = 5
        [Object] = 6
    End Enum

End Namespace

Namespace DevExpress.XtraTreeList.Columns

    Public Class TreeListOptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property AllowFocus As Boolean = True
        ''' <summary>
        ''' AllowSort is never read: LayoutChanged makes every grid column unsortable, whereas
        ''' DevExpress sorts the list when a column header is clicked unless AllowSort is turned
        ''' off.
        ''' </summary>
        Public Property AllowSort As Boolean = True
    End Class

    Public Class TreeListOptionsColumnFilter
        ''' <summary>
        ''' Neither filter setting is read, and the stub's list never filters its nodes.
        ''' </summary>
        Public Property AllowAutoFilter As Boolean = True
        Public Property AllowFilter As Boolean = True
    End Class

    ''' <summary>A column; hidden until Visible is set. Changes of its look relayout the list.</summary>
    Public Class TreeListColumn
        Private mCaption As String = ""
        Private mVisible As Boolean
        Private mVisibleIndex As Integer = -1
        Private mWidth As Integer = 75
        Public Property FieldName As String = ""
        Public Property Name As String = ""
        ''' <summary>
        ''' Kept but never used: a cell shows a check box for UnboundType Boolean and plain text
        ''' otherwise, whereas DevExpress paints and edits a cell with the column's ColumnEdit
        ''' editor.
        ''' </summary>
        Public Property ColumnEdit As DevExpress.XtraEditors.Repository.RepositoryItem
        Public Property UnboundType As Data.UnboundColumnType
        Public ReadOnly Property OptionsColumn As New TreeListOptionsColumn
        Public ReadOnly Property OptionsFilter As New TreeListOptionsColumnFilter
        Public Property TreeList As TreeList

        Public ReadOnly Property AbsoluteIndex As Integer
            Get
                Return If(TreeList Is Nothing, -1, TreeList.Columns.IndexOf(Me))
            End Get
        End Property
        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(value As String)
                mCaption = value
                TreeList?.LayoutChanged()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value
                TreeList?.LayoutChanged()
            End Set
        End Property
        Public Property VisibleIndex As Integer
            Get
                Return mVisibleIndex
            End Get
            Set(value As Integer)
                mVisibleIndex = value
                TreeList?.LayoutChanged()
            End Set
        End Property
        Public Property Width As Integer
            Get
                Return mWidth
            End Get
            Set(value As Integer)
                mWidth = value
                TreeList?.LayoutChanged()
            End Set
        End Property
    End Class

    Public Class TreeListColumnCollection
        Inherits Collection(Of TreeListColumn)
        Private ReadOnly mTreeList As TreeList
        Friend Sub New(treeList As TreeList)
            mTreeList = treeList
        End Sub
        Public Sub AddRange(columns As TreeListColumn())
            For Each c In columns
                Add(c)
            Next
        End Sub
        ''' <summary>The column of that field name, or Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(fieldName As String) As TreeListColumn
            Get
                Return Me.FirstOrDefault(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
        Protected Overrides Sub InsertItem(index As Integer, item As TreeListColumn)
            item.TreeList = mTreeList
            MyBase.InsertItem(index, item)
            mTreeList.LayoutChanged()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraTreeList.Nodes

    ''' <summary>A row of the list: one value per column, in column order.</summary>
    Public Class TreeListNode
        Private mValues As Object()
        Public ReadOnly Property TreeList As TreeList

        Friend Sub New(treeList As TreeList, values As Object())
            Me.TreeList = treeList
            mValues = New Object(Math.Max(values.Length, treeList.Columns.Count) - 1) {}
            values.CopyTo(mValues, 0)
        End Sub

        ''' <summary>The value of a column given by index, field name or column; Nothing for no such column.</summary>
        Public Function GetValue(columnID As Object) As Object
            Dim i = TreeList.ColumnIndex(columnID)
            Return If(i < 0 OrElse i >= mValues.Length, Nothing, mValues(i))
        End Function

        Public Sub SetValue(columnID As Object, value As Object)
            Dim i = TreeList.ColumnIndex(columnID)
            If i < 0 Then Return
            If i >= mValues.Length Then ReDim Preserve mValues(i)
            mValues(i) = value
            TreeList.RefreshNode(Me)
        End Sub
    End Class

    Public Class TreeListNodes
        Implements IEnumerable(Of TreeListNode)
        Private ReadOnly mList As New List(Of TreeListNode)
        Public ReadOnly Property TreeList As TreeList

        Friend Sub New(treeList As TreeList)
            Me.TreeList = treeList
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As TreeListNode
            Get
                Return mList(index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property
        Public Function IndexOf(node As TreeListNode) As Integer
            Return mList.IndexOf(node)
        End Function

        ''' <summary>Adds a node with the values in column order; the first node of an empty list gets the focus.</summary>
        Public Function Add(ParamArray nodeData As Object()) As TreeListNode
            Dim n As New TreeListNode(TreeList, nodeData)
            mList.Add(n)
            TreeList.LayoutChanged()
            If TreeList.FocusedNode Is Nothing Then TreeList.FocusedNode = n
            Return n
        End Function

        ''' <summary>Removes a node; if it had the focus, the next node (or the previous one at the end) gets it.</summary>
        Public Sub Remove(node As TreeListNode)
            Dim i = mList.IndexOf(node)
            If i < 0 Then Return
            mList.RemoveAt(i)
            TreeList.LayoutChanged()
            If TreeList.FocusedNode Is node Then TreeList.FocusedNode = If(mList.Count = 0, Nothing, mList(Math.Min(i, mList.Count - 1)))
        End Sub

        Public Sub Clear()
            mList.Clear()
            TreeList.LayoutChanged()
            TreeList.FocusedNode = Nothing
        End Sub

        Friend Sub Move(node As TreeListNode, index As Integer)
            mList.Remove(node)
            mList.Insert(Math.Max(0, Math.Min(index, mList.Count)), node)
            TreeList.LayoutChanged()
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of TreeListNode) Implements IEnumerable(Of TreeListNode).GetEnumerator
            Return mList.GetEnumerator()
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.GetEnumerator()
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraTreeList

    Public Class TreeListOptionsView
        Public Property ShowIndicator As Boolean = True
        ''' <summary>
        ''' ShowRoot, ShowVertLines and ShowHorzLines are kept and never read; only ShowIndicator
        ''' and ShowColumns reach the grid, while DevExpress draws tree and grid lines by these
        ''' settings.
        ''' </summary>
        Public Property ShowRoot As Boolean = True
        Public Property ShowVertLines As Boolean = True
        Public Property ShowHorzLines As Boolean = True
        Public Property ShowColumns As Boolean = True
    End Class

    Public Class FocusedNodeChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property OldNode As TreeListNode
        Public ReadOnly Property Node As TreeListNode
        Public Sub New(oldNode As TreeListNode, node As TreeListNode)
            Me.OldNode = oldNode
            Me.Node = node
        End Sub
    End Class

    Public Delegate Sub FocusedNodeChangedEventHandler(sender As Object, e As FocusedNodeChangedEventArgs)

    ''' <summary>
    ''' A flat list of nodes shown in a grid: the focused node is the current row, a click on a row raises
    ''' Click, and a check box cell writes its node's value.
    ''' </summary>
    Public Class TreeList
        Inherits UserControl
        Implements ISupportInitialize
        Private ReadOnly mGrid As New DataGridView With {
            .Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
            .AllowUserToResizeRows = False, .MultiSelect = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect,
            .BackgroundColor = SystemColors.Window, .BorderStyle = BorderStyle.None, .RowHeadersWidth = 24}
        Private mFocused As TreeListNode
        Private mUpdating As Boolean
        Public ReadOnly Property Columns As TreeListColumnCollection
        Public ReadOnly Property Nodes As TreeListNodes
        Public ReadOnly Property OptionsView As New TreeListOptionsView
        ''' <summary>
        ''' Kept and never read; the grid takes no editor from this list.
        ''' </summary>
        Public ReadOnly Property RepositoryItems As New List(Of DevExpress.XtraEditors.Repository.RepositoryItem)
        Public Event FocusedNodeChanged As FocusedNodeChangedEventHandler

        Public Sub New()
            Columns = New TreeListColumnCollection(Me)
            Nodes = New TreeListNodes(Me)
            Controls.Add(mGrid)
            AddHandler mGrid.CurrentCellChanged, AddressOf Grid_CurrentCellChanged
            AddHandler mGrid.CellClick, Sub() OnClick(EventArgs.Empty)
            AddHandler mGrid.CurrentCellDirtyStateChanged, Sub() If mGrid.IsCurrentCellDirty Then mGrid.CommitEdit(DataGridViewDataErrorContexts.Commit)
            AddHandler mGrid.CellValueChanged, AddressOf Grid_CellValueChanged
        End Sub

        Public Property FocusedNode As TreeListNode
            Get
                Return mFocused
            End Get
            Set(value As TreeListNode)
                If value Is mFocused Then Return
                Dim old = mFocused
                mFocused = value
                ShowFocus()
                RaiseEvent FocusedNodeChanged(Me, New FocusedNodeChangedEventArgs(old, value))
            End Set
        End Property

        Public Function GetNodeIndex(node As TreeListNode) As Integer
            Return Nodes.IndexOf(node)
        End Function

        ''' <summary>Moves a node to an index, kept within the list.</summary>
        Public Sub SetNodeIndex(node As TreeListNode, index As Integer)
            Nodes.Move(node, index)
        End Sub

        Friend Function ColumnIndex(columnID As Object) As Integer
            If TypeOf columnID Is TreeListColumn Then Return Columns.IndexOf(CType(columnID, TreeListColumn))
            If TypeOf columnID Is String Then Return Columns.IndexOf(Columns(CStr(columnID)))
            Return CInt(columnID)
        End Function

        ''' <summary>Rebuilds the grid's columns and rows from the visible columns and the nodes.</summary>
        Public Sub LayoutChanged()
            mUpdating = True
            mGrid.Columns.Clear()
            mGrid.RowHeadersVisible = OptionsView.ShowIndicator
            mGrid.ColumnHeadersVisible = OptionsView.ShowColumns
            For Each c In Columns.Where(Function(x) x.Visible).OrderBy(Function(x) x.VisibleIndex)
                Dim check = c.UnboundType = Data.UnboundColumnType.Boolean
                Dim gc As DataGridViewColumn = If(check, New DataGridViewCheckBoxColumn(), New DataGridViewTextBoxColumn())
                gc.HeaderText = c.Caption
                gc.Width = c.Width
                gc.Tag = c
                gc.SortMode = DataGridViewColumnSortMode.NotSortable
                ' Text cells are always read-only here, even with AllowEdit on, whereas DevExpress
                ' lets the user edit such a cell in place.
                gc.ReadOnly = Not (check AndAlso c.OptionsColumn.AllowEdit)
                If Not check AndAlso Not mGrid.Columns.Cast(Of DataGridViewColumn)().Any(Function(x) x.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill) Then gc.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                mGrid.Columns.Add(gc)
            Next
            mGrid.Rows.Clear()
            If mGrid.Columns.Count > 0 Then
                For Each n In Nodes
                    mGrid.Rows.Add(CellValues(n))
                Next
            End If
            mUpdating = False
            ShowFocus()
        End Sub

        Friend Sub RefreshNode(node As TreeListNode)
            Dim i = Nodes.IndexOf(node)
            If i < 0 OrElse i >= mGrid.Rows.Count Then Return
            mUpdating = True
            mGrid.Rows(i).SetValues(CellValues(node))
            mUpdating = False
        End Sub

        Private Function CellValues(node As TreeListNode) As Object()
            Return mGrid.Columns.Cast(Of DataGridViewColumn)().Select(
                Function(gc) As Object
                    Dim v = node.GetValue(gc.Tag)
                    If TypeOf gc Is DataGridViewCheckBoxColumn Then Return CBool(If(v, False))
                    Return If(v Is Nothing, "", v.ToString())
                End Function).ToArray()
        End Function

        Private Sub ShowFocus()
            Dim i = Nodes.IndexOf(mFocused)
            mUpdating = True
            Try
                If i < 0 OrElse i >= mGrid.Rows.Count OrElse mGrid.Columns.Count = 0 Then
                    mGrid.ClearSelection()
                Else
                    mGrid.CurrentCell = mGrid.Rows(i).Cells(0)
                End If
            Catch ex As InvalidOperationException
                ' The grid refuses a current cell while it is being edited; the focus stays on the node.
            End Try
            mUpdating = False
        End Sub

        Private Sub Grid_CurrentCellChanged(sender As Object, e As EventArgs)
            If mUpdating OrElse mGrid.CurrentCell Is Nothing Then Return
            Dim i = mGrid.CurrentCell.RowIndex
            If i >= 0 AndAlso i < Nodes.Count Then FocusedNode = Nodes(i)
        End Sub

        Private Sub Grid_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs)
            If mUpdating OrElse e.RowIndex < 0 OrElse e.RowIndex >= Nodes.Count Then Return
            Nodes(e.RowIndex).SetValue(mGrid.Columns(e.ColumnIndex).Tag, mGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
        End Sub

        Protected Overrides Sub OnContextMenuStripChanged(e As EventArgs)
            MyBase.OnContextMenuStripChanged(e)
            mGrid.ContextMenuStrip = ContextMenuStrip
        End Sub

        ''' <summary>
        ''' Nothing is held off during designer initialization, so each column or node added before
        ''' EndInit rebuilds the grid at once; DevExpress defers its layout until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            LayoutChanged()
        End Sub
    End Class

End Namespace
