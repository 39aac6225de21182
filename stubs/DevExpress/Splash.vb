' Stands in for the DevExpress WinForms splash screens (DevExpress.XtraSplashScreen), which no
' registry serves: only the members the suite's files use, written from those callers. The wait form
' (of the type the manager is given) is shown without a thread of its own, over its parent form.
Imports System.ComponentModel

Namespace DevExpress.XtraSplashScreen

    Public Class SplashScreenManager
        Inherits Component
        Private ReadOnly mParent As Form
        Private ReadOnly mFormType As Type
        Private mForm As Form
        Public Property ClosingDelay As Integer

        Public Sub New(parentForm As Form, splashFormType As Type, useFadeIn As Boolean, useFadeOut As Boolean)
            mParent = parentForm
            mFormType = splashFormType
        End Sub

        Public ReadOnly Property IsSplashFormVisible As Boolean
            Get
                Return mForm IsNot Nothing
            End Get
        End Property

        ''' <summary>Shows a new form of the wait form type; does nothing while one is shown.</summary>
        Public Sub ShowWaitForm()
            If mForm IsNot Nothing Then Return
            mForm = CType(Activator.CreateInstance(mFormType), Form)
            mForm.ShowInTaskbar = False
            mForm.TopMost = True
            mForm.StartPosition = FormStartPosition.CenterScreen
            If mParent IsNot Nothing AndAlso mParent.Visible Then mForm.Show(mParent) Else mForm.Show()
            mForm.Refresh()
        End Sub

        Public Sub CloseWaitForm()
            If mForm Is Nothing Then Return
            mForm.Close()
            mForm.Dispose()
            mForm = Nothing
        End Sub
    End Class

End Namespace
