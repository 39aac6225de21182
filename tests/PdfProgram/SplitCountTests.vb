Namespace PdfProgram

Public Class SplitCountTests

    ''' <summary>
    ''' SetSettings puts a disabled count back to its default, and the count's EditValueChanged calls
    ''' SetSettings again: only a write that changes the value may raise it.
    ''' </summary>
    <Fact> Public Sub SpunCount_ThenOtherMode_RaisesOnceForTheDefault()
        Using f = Shown()
            f.ucSplitList.Add("/x/doc.pdf")
            f.chkEveyPage.Checked = True
            f.txtPages.Value = 2 ' as its spin button sets it
            Assert.Equal("1|2", f.ucSplitList.Node.GetValue(4))
            Dim raised = 0
            AddHandler f.txtPages.EditValueChanged, Sub() raised += 1
            f.chkNoFiles.Checked = True
            Assert.Equal((1, 1D), (raised, f.txtPages.Value))
            Assert.Equal("2|2", f.ucSplitList.Node.GetValue(4))
        End Using
    End Sub

End Class

End Namespace
