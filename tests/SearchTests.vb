Public Class SearchTests
    Inherits FormTest

    Public Sub New()
        frmMain.txtConnectDB.Text = TestData("nwind.mdb")
        frmMain.DispAccessData("Shippers")
    End Sub

    Private Shared Sub Search(ByVal strText As String, ByVal strCond As String, ByVal strOrder As String, ByVal myStart As RadioButton)
        dialogSearch.txtSearchText.Text = strText
        dialogSearch.cmbSearchCond.Text = strCond
        dialogSearch.cmbSearchOrder.Text = strOrder
        myStart.Checked = True
        dialogSearch.btnSearch.PerformClick()
    End Sub

    Private Shared Function SelectedCell() As Point
        Dim myCell As DataGridViewCell = frmMain.dgvAccessData.SelectedCells(0)
        Return New Point(myCell.ColumnIndex, myCell.RowIndex)
    End Function

    <Fact>
    Public Sub MenuSearchSelectsPartialHit()
        Dim myColumns As New List(Of Object)
        Answer(Sub(f)
                   myColumns.AddRange(dialogSearch.cmbCol.Items.Cast(Of Object))
                   dialogSearch.cmbCol.Text = "CompanyName"
                   Search("Package", "部分一致", "下", dialogSearch.rbSearchCond01)
                   f.Close()
               End Sub)
        frmMain.menuMainEditSearch.PerformClick()

        Assert.Equal({"ShipperID", "CompanyName", "Phone"}, myColumns)
        Assert.Equal(New Point(1, 1), SelectedCell())
    End Sub

    <Fact>
    Public Sub PrefixDownThenPartialUpFromRowBeforeLastHit()
        dialogSearch.Show()
        dialogSearch.cmbCol.Text = "CompanyName"
        Search("Fed", "前方一致", "下", dialogSearch.rbSearchCond01)
        Assert.Equal(New Point(1, 2), SelectedCell())

        Search("Express", "部分一致", "上", dialogSearch.rbSearchCond03)
        Assert.Equal(New Point(1, 0), SelectedCell())
    End Sub

    <Fact>
    Public Sub NextRowAfterLastHitSaysNotFound()
        dialogSearch.Show()
        dialogSearch.cmbCol.Text = "CompanyName"
        Search("United", "部分一致", "下", dialogSearch.rbSearchCond01)
        Assert.Equal(1, frmMain.intSearchRow)

        Dim myAnswered = Answer(Close)
        Search("United", "部分一致", "下", dialogSearch.rbSearchCond03)
        Assert.Single(myAnswered)
        Assert.Equal(frmMain.strMsgTitle, myAnswered(0).Text)
    End Sub

    <Fact>
    Public Sub EnterFindsTextEndingInParenthesis()
        dialogSearch.Show()
        dialogSearch.cmbCol.Text = "Phone"
        dialogSearch.cmbSearchCond.Text = "部分一致"
        dialogSearch.rbSearchCond01.Checked = True
        dialogSearch.txtSearchText.Text = "(503)"
        Raise(dialogSearch.txtSearchText, "KeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal(New Point(2, 0), SelectedCell())
    End Sub

End Class
