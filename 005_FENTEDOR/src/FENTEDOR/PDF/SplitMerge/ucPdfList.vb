Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes

Namespace FENTEDOR.PDF.SplitMerge

    ''' <summary>
    ''' The file list of a tool page. Node columns: 0 base name, 1 configured, 2 status (0 not processed,
    ''' 1 success, 2 error), 3 path, 4 setting, 5 new name, 6 format, 7 password (field Pwd), 8 checked.
    ''' </summary>
    Public Class ucPdfList
        Inherits UserControl
        ''' <summary>
        ''' WithEvents lets the Handles clauses below forward FocusedNodeChanged and Click as this
        ''' control's own events.
        ''' </summary>
        Friend WithEvents tlSplit As New TreeList With {.Dock = DockStyle.Fill}
        Private ReadOnly tsList As New ToolStrip With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden}

        ''' <summary>Raised when another node gets the focus (Nothing when the list empties).</summary>
        Public Event NodeChanged(e As TreeListNode)
        ''' <summary>Raised when a row of the list is clicked.</summary>
        Public Event NodeClicked(e As TreeListNode)

        Public Sub New()
            ' The order of these field names fixes the column indexes that Add, the Show*
            ' properties and the class summary rely on; captions default to the field names.
            Dim fields = {"Name", "Configured", "Status", "Path", "Setting", "NewName", "Format", "Pwd", "Checked"}
            For i = 0 To fields.Length - 1
                tlSplit.Columns.Add(New TreeListColumn With {.FieldName = fields(i), .Caption = fields(i), .Width = 60})
            Next
            tlSplit.Columns(0).Caption = "File"
            ' Column 0 is placed first and made visible here; the other columns are shown only
            ' through ShowCheck, ShowSettings and ShowState.
            tlSplit.Columns(0).VisibleIndex = 0
            tlSplit.Columns(0).Visible = True
            tlSplit.Columns(8).Caption = ""
            tlSplit.Columns(8).Width = 24
            ' Column 8 holds a Boolean value, matching the False that Add stores there.
            tlSplit.Columns(8).UnboundType = DevExpress.XtraTreeList.Data.UnboundColumnType.Boolean
            tlSplit.OptionsView.ShowIndicator = False
            tsList.Items.Add("Add...", Nothing, AddressOf AddFiles_Click)
            ' Removes only the focused node and does nothing when no node has focus.
            tsList.Items.Add("Remove", Nothing, Sub() If tlSplit.FocusedNode IsNot Nothing Then tlSplit.Nodes.Remove(tlSplit.FocusedNode))
            tsList.Items.Add("Clear", Nothing, Sub() tlSplit.Nodes.Clear())
            ' The Fill list is added before the Top strip because WinForms docks from the end of
            ' the Controls collection backwards, so the strip claims the top edge and the list
            ' fills the rest.
            Controls.Add(tlSplit)
            Controls.Add(tsList)
        End Sub

        ''' <summary>Adds a PDF file to the list.</summary>
        Public Sub Add(path As String)
            ' Values go in column order: for C:\docs\report.pdf the node gets name report,
            ' configured False, status 0 (not processed), the full path, empty setting, new name,
            ' format and password, and unchecked.
            tlSplit.Nodes.Add(IO.Path.GetFileNameWithoutExtension(path), False, 0, path, "", "", "", "", False)
        End Sub

        ''' <summary>The focused node.</summary>
        Public ReadOnly Property Node As TreeListNode
            Get
                Return tlSplit.FocusedNode
            End Get
        End Property

        ''' <summary>Shows the check column (8).</summary>
        Public Property ShowCheck As Boolean
            Get
                Return tlSplit.Columns(8).Visible
            End Get
            Set(value As Boolean)
                ShowColumn(8, value, -1)
            End Set
        End Property

        ''' <summary>Shows the configured column (1).</summary>
        Public Property ShowSettings As Boolean
            Get
                Return tlSplit.Columns(1).Visible
            End Get
            Set(value As Boolean)
                ShowColumn(1, value, 1)
            End Set
        End Property

        ''' <summary>Shows the status column (2).</summary>
        Public Property ShowState As Boolean
            Get
                Return tlSplit.Columns(2).Visible
            End Get
            Set(value As Boolean)
                ShowColumn(2, value, 2)
            End Set
        End Property

        Private Sub ShowColumn(index As Integer, visible As Boolean, visibleIndex As Integer)
            ' VisibleIndex is set before Visible so the requested visibility is applied last;
            ' ShowSettings and ShowState pin their columns to positions 1 and 2, after the file
            ' name, while ShowCheck passes -1.
            tlSplit.Columns(index).VisibleIndex = visibleIndex
            tlSplit.Columns(index).Visible = visible
        End Sub

        Private Sub AddFiles_Click(sender As Object, e As EventArgs)
            Using dlg As New OpenFileDialog With {.Filter = "PDF|*.pdf", .Multiselect = True}
                If dlg.ShowDialog(Me) = DialogResult.OK Then
                    For Each f In dlg.FileNames
                        Add(f)
                    Next
                End If
            End Using
        End Sub

        Private Sub tlSplit_FocusedNodeChanged(sender As Object, e As FocusedNodeChangedEventArgs) Handles tlSplit.FocusedNodeChanged
            ' Passes e.Node from the TreeList's own event args rather than re-reading FocusedNode.
            RaiseEvent NodeChanged(e.Node)
        End Sub

        Private Sub tlSplit_Click(sender As Object, e As EventArgs) Handles tlSplit.Click
            ' Reports the focused node rather than the row under the pointer, so a click on an
            ' empty list passes Nothing.
            RaiseEvent NodeClicked(tlSplit.FocusedNode)
        End Sub
    End Class

End Namespace
