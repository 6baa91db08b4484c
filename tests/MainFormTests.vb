Public Class MainFormTests
    Inherits FormTest

    <Fact>
    Public Sub MainFormOpensWithImagesIconAndToolbar()
        Application.DoEvents()
        Assert.Equal("AccessTableViewer", frmMain.Text)
        Assert.NotNull(frmMain.Icon)
        Assert.NotNull(frmMain.menuMainFileExit.Image)
        Assert.NotNull(frmMain.toolSetAccessFile.Image)
        Assert.NotNull(frmMain.toolMainConnectAccess.Image)
        ' The toolbar's row is not covered by the content panel.
        Assert.True(frmMain.toolMain.Bottom <= frmMain.ToolStripContainer.ContentPanel.Top)
    End Sub

    <Fact>
    Public Sub ExitClosesMainForm()
        Dim myForm As frmMain = frmMain
        myForm.menuMainFileExit.PerformClick()
        Application.DoEvents()
        Assert.False(myForm.Visible)
    End Sub

End Class
