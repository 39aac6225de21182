' Stands in for the DevExpress WinForms grid (DevExpress.XtraGrid), which no registry serves: only the
' members the suite's files use, written from those callers. A GridControl with a WinExplorerView
' shows the rows of its DataSource as captioned images with check boxes; ticking one writes the row
' and raises the view's CellValueChanged.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid.Columns

    Public Class GridColumn
        Public Property Caption As String = ""
        Public Property FieldName As String = ""
        Public Property Name As String = ""
        Public Property Visible As Boolean
        Public Property VisibleIndex As Integer = -1
    End Class

    Public Class GridColumnCollection
        Inherits Collection(Of GridColumn)
        Public Sub AddRange(columns As GridColumn())
            For Each c In columns
                Add(c)
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public Class CellValueChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
        Public Sub New(rowHandle As Integer, column As GridColumn, value As Object)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Value = value
        End Sub
    End Class

    Public Delegate Sub CellValueChangedEventHandler(sender As Object, e As CellValueChangedEventArgs)

    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize
        Public Property GridControl As GridControl
        Public Property Name As String = ""
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A view of columns over the grid's rows; a row handle is the row's index.</summary>
    Public Class ColumnView
        Inherits BaseView
        Public ReadOnly Property Columns As New GridColumnCollection
        Public Event CellValueChanged As CellValueChangedEventHandler

        ''' <summary>
        ''' The row handle is used directly as the row's index in the table, so a handle out of
        ''' range throws here, whereas the real ColumnView returns null for an invalid row handle.
        ''' </summary>
        Public Function GetRowCellValue(rowHandle As Integer, column As GridColumn) As Object
            Return GridControl.Rows()(rowHandle)(column.FieldName)
        End Function

        ''' <summary>Writes the row's field, then raises CellValueChanged.</summary>
        Public Sub SetRowCellValue(rowHandle As Integer, column As GridColumn, value As Object)
            GridControl.Rows()(rowHandle)(column.FieldName) = value
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(rowHandle, column, value))
        End Sub

        ''' <summary>The control that shows one row.</summary>
        Friend Overridable Function CreateRowControl(rowHandle As Integer) As Control
            Return New Label With {.Text = String.Join(" ", Columns.Select(Function(c) GetRowCellValue(rowHandle, c)))}
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.WinExplorer

    Public Enum WinExplorerViewStyle
        [Default] = 0
        ExtraLarge = 1
        Large = 2
        Medium = 3
        Small = 4
        Tiles = 5
        List = 6
        Content = 7
    End Enum

    Public Class WinExplorerViewColumns
        Public Property CheckBoxColumn As GridColumn
        Public Property LargeImageColumn As GridColumn
        Public Property TextColumn As GridColumn
    End Class

    Public Class WinExplorerViewOptionsView
        Public Property ShowCheckBoxes As Boolean
        Public Property Style As WinExplorerViewStyle
    End Class

    ''' <summary>Each row as its image with the text column below it, behind a check box when shown.</summary>
    Public Class WinExplorerView
        Inherits ColumnView
        Public ReadOnly Property ColumnSet As New WinExplorerViewColumns
        Public ReadOnly Property OptionsView As New WinExplorerViewOptionsView

        Friend Overrides Function CreateRowControl(rowHandle As Integer) As Control
            Dim edge = EdgeOf(OptionsView.Style)
            Dim tile As New Panel With {.Size = New Size(edge + 8, edge + 32), .Margin = New Padding(4)}
            Dim caption = If(ColumnSet.TextColumn Is Nothing, "", CStr(If(GetRowCellValue(rowHandle, ColumnSet.TextColumn), "")))
            If ColumnSet.LargeImageColumn IsNot Nothing Then
                tile.Controls.Add(New PictureBox With {.Bounds = New Rectangle(4, 4, edge, edge), .SizeMode = PictureBoxSizeMode.Zoom,
                                                       .Image = TryCast(GetRowCellValue(rowHandle, ColumnSet.LargeImageColumn), Image)})
            End If
            If OptionsView.ShowCheckBoxes AndAlso ColumnSet.CheckBoxColumn IsNot Nothing Then
                Dim v = GetRowCellValue(rowHandle, ColumnSet.CheckBoxColumn)
                Dim chk As New CheckBox With {.Text = caption, .Bounds = New Rectangle(4, edge + 6, edge, 22),
                                              .Checked = TypeOf v Is Boolean AndAlso CBool(v)}
                AddHandler chk.CheckedChanged, Sub() SetRowCellValue(rowHandle, ColumnSet.CheckBoxColumn, chk.Checked)
                tile.Controls.Add(chk)
            Else
                tile.Controls.Add(New Label With {.Text = caption, .Bounds = New Rectangle(4, edge + 6, edge, 22)})
            End If
            Return tile
        End Function

        ''' <summary>
        ''' Every style other than ExtraLarge, Large and Medium, Tiles, List and Content included,
        ''' gets a 32-pixel image in the same captioned tile; the real view lays those styles out
        ''' differently, as tiles, a list or content rows.
        ''' </summary>
        Private Shared Function EdgeOf(style As WinExplorerViewStyle) As Integer
            Select Case style
                Case WinExplorerViewStyle.ExtraLarge : Return 256
                Case WinExplorerViewStyle.Large : Return 96
                Case WinExplorerViewStyle.Medium : Return 48
                Case Else : Return 32
            End Select
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraGrid

    ''' <summary>Shows the rows of DataSource (a DataTable, or the DataMember table of a DataSet) through MainView.</summary>
    Public Class GridControl
        Inherits UserControl
        Implements ISupportInitialize
        Private ReadOnly mPanel As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = SystemColors.Window}
        ''' <summary>
        ''' Assigning a data source shows nothing here until RefreshDataSource is called, unlike the
        ''' real GridControl, which binds and shows the rows as soon as DataSource is set.
        ''' </summary>
        Public Property DataSource As Object
        Public Property DataMember As String = ""
        Public Property MainView As BaseView
        Public Property MenuManager As Object
        Public ReadOnly Property ViewCollection As New List(Of BaseView)

        Public Sub New()
            Controls.Add(mPanel)
        End Sub

        ''' <summary>The rows shown, or Nothing while the data source has no such table.</summary>
        Friend Function Rows() As DataRowCollection
            Dim ds = TryCast(DataSource, DataSet)
            Dim table = If(ds Is Nothing, TryCast(DataSource, DataTable), ds.Tables(DataMember))
            Return table?.Rows
        End Function

        ''' <summary>Shows the data source's rows anew.</summary>
        Public Sub RefreshDataSource()
            mPanel.SuspendLayout()
            For Each c As Control In mPanel.Controls.Cast(Of Control)().ToList()
                c.Dispose()
            Next
            Dim view = TryCast(MainView, ColumnView)
            If view IsNot Nothing AndAlso Rows() IsNot Nothing Then
                For r = 0 To Rows().Count - 1
                    mPanel.Controls.Add(view.CreateRowControl(r))
                Next
            End If
            mPanel.ResumeLayout()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
