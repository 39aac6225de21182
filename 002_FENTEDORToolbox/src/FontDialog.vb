' A component that can be placed in a designer and offers frmSelectFontDialog as a font picker.
' Callers set Font, call ShowDialog, and read Font back afterwards. The form is created fresh and
' disposed on each call, and its selection is copied back only when it returns OK.
Imports System.ComponentModel

Public Class FontDialog
    Inherits Component

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' MyClass.New runs this class's parameterless constructor, so InitializeComponent has
        ' already run when the component is added to the container.
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes sure base disposal still runs if disposing the components container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

    ''' <summary>
    ''' This is the starting font, Tahoma 9.75 point regular, used until a caller or a confirmed
    ''' dialog replaces it.
    ''' </summary>
    Private _Font As System.Drawing.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular)
    Public Property Font() As System.Drawing.Font
        Get
            Return _Font
        End Get
        Set(ByVal value As System.Drawing.Font)
            _Font = value
        End Set
    End Property

    Public Function ShowDialog(Optional ByVal owner As IWin32Window = Nothing) As DialogResult
        Using frmFontDialog As New frmSelectFontDialog
            frmFontDialog.SelectedFont = Font
            If frmFontDialog.ShowDialog(owner) = DialogResult.OK Then
                Font = frmFontDialog.SelectedFont
                Return DialogResult.OK
            End If
        End Using
        ' Any result other than OK, such as Abort or No, is reported as Cancel and leaves Font
        ' unchanged.
        Return DialogResult.Cancel
    End Function

End Class
