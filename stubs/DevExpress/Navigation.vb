' Stands in for DevExpress WinForms navigation (DevExpress.XtraBars.Navigation), which no registry
' serves: only the members the suite's files use, written from those callers. A NavigationFrame
' shows one of its pages at a time, filling the frame.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace DevExpress.XtraBars.Navigation

    Public Class NavigationPageBase
        Inherits Panel
        Public Property Caption As String = ""
    End Class

    Public Class NavigationPage
        Inherits NavigationPageBase
    End Class

    Public Class NavigationPageCollection
        Inherits Collection(Of NavigationPageBase)
        Private ReadOnly mFrame As NavigationFrame
        Friend Sub New(frame As NavigationFrame)
            mFrame = frame
        End Sub
        Public Sub AddRange(pages As NavigationPageBase())
            For Each p In pages
                Add(p)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As NavigationPageBase)
            MyBase.InsertItem(index, item)
            item.Dock = DockStyle.Fill
            item.Visible = item Is mFrame.SelectedPage
            If Not mFrame.Controls.Contains(item) Then mFrame.Controls.Add(item)
        End Sub
    End Class

    Public Class NavigationFrame
        Inherits Panel
        Implements ISupportInitialize
        Private mSelected As NavigationPageBase
        Public Property AllowTransitionAnimation As DevExpress.Utils.DefaultBoolean = DevExpress.Utils.DefaultBoolean.Default
        Public ReadOnly Property Pages As NavigationPageCollection
        Public Event SelectedPageChanged As EventHandler

        Public Sub New()
            Pages = New NavigationPageCollection(Me)
        End Sub

        ''' <summary>The page shown; every other page is hidden.</summary>
        Public Property SelectedPage As NavigationPageBase
            Get
                Return mSelected
            End Get
            Set(value As NavigationPageBase)
                If value Is mSelected Then Return
                mSelected = value
                For Each p In Pages
                    p.Visible = p Is value
                Next
                RaiseEvent SelectedPageChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>Index of the shown page in Pages; an index outside Pages is ignored.</summary>
        Public Property SelectedPageIndex As Integer
            Get
                Return Pages.IndexOf(mSelected)
            End Get
            Set(value As Integer)
                If value >= 0 AndAlso value < Pages.Count Then SelectedPage = Pages(value)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
