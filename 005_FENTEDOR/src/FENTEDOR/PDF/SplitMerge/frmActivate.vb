' Holds the designer-generated half of a DevExpress XtraForm partial class, declaring layout
' items, two timers, open and save file dialogs, an image collection and buttons, plus private
' message and Licenser fields. The Dispose override releases the designer's component container
' before handing off to the base form's disposal. Declaring controls WithEvents lets Handles
' clauses attach to their events.
Imports System.Web
Imports System.Web.Services
Imports FENTEDOR.Toolbox.LicenseCodes
Imports FENTEDOR.Toolbox.Licenses
Imports System.Management
Imports System.ServiceModel
Imports DevExpress.XtraEditors

Namespace FENTEDOR.PDF.SplitMerge
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmActivate
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' When e is False, as on the finalizer path, managed components must not be touched, so
        ' only the base call runs; a container that was never created is skipped as well.
        If e AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        ' The base disposal runs on both paths, after the container, so the form's own resources
        ' are released either way.
        MyBase.Dispose(e)
    End Sub

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents LayoutControlItem19 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem20 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem21 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem22 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem23 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem24 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem26 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem18 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' Both timers are Windows Forms timers, so their Tick events run on the UI thread.
    ''' </summary>
    Friend WithEvents tmrCheck As System.Windows.Forms.Timer
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents tmrAuto As System.Windows.Forms.Timer
    Friend WithEvents sfd As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnPaste As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem27 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem25 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem28 As DevExpress.XtraLayout.LayoutControlItem

#Region "Declarations"

    Private _activationMessage As String
    Private _licenser As Licenser

#End Region

End Class
End Namespace
