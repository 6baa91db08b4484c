Public Class DatabaseTests
    Inherits FormTest

    Private Shared Function Password(ByVal strPassword As String) As Action(Of Form)
        Return Sub(f)
                   dialogPassword.txtPassword.Text = strPassword
                   dialogPassword.OK_Button.PerformClick()
               End Sub
    End Function

    Private Shared Sub DoubleClick(ByVal myList As ListBox, ByVal strName As String)
        myList.SelectedItem = strName
        Raise(myList, "DoubleClick", EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub ChooseFileListsTablesAndQueries()
        Answer(Sub(f)
                   For Each myCombo As ComboBox In f.Controls.OfType(Of ComboBox)
                       If myCombo.DropDownStyle = ComboBoxStyle.DropDown Then myCombo.Text = TestData("nwind.mdb")
                   Next
                   f.AcceptButton.PerformClick()
               End Sub)
        frmMain.btnConnectDB.PerformClick()

        Assert.Equal(TestData("nwind.mdb"), frmMain.txtConnectDB.Text)
        Assert.Equal(9, frmMain.listbTable.Items.Count)
        Assert.Contains("Umsätze", frmMain.listbTable.Items.Cast(Of String))
        Assert.Equal(22, frmMain.listbQuery.Items.Count)
    End Sub

    <Fact>
    Public Sub ReconnectReadsListsAgain()
        frmMain.txtConnectDB.Text = TestData("nwind.mdb")
        frmMain.listbTable.Items.Clear()
        frmMain.toolMainConnectAccess.PerformClick()

        Assert.Equal(9, frmMain.listbTable.Items.Count)
    End Sub

    <Fact>
    Public Sub WrongPasswordAsksAgainAndRightOneShowsRows()
        frmMain.txtConnectDB.Text = TestData("pw.mdb")
        Dim myAnswered = Answer(Password("wrong"), Close, Password("secret1"))
        frmMain.toolMainConnectAccess.PerformClick()

        Assert.Equal(3, myAnswered.Count)
        Assert.Equal("secret1", frmMain.strPassword)
        Assert.Equal({"DateTest"}, frmMain.listbTable.Items.Cast(Of String))
        DoubleClick(frmMain.listbTable, "DateTest")
        Assert.Contains("LongTextCol", frmMain.dgvAccessData.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.Name))
        Assert.NotEqual(0, frmMain.dgvAccessData.Rows.Count)
    End Sub

    <Fact>
    Public Sub CancelledPasswordLeavesListsEmpty()
        frmMain.strPassword = "secret1"
        frmMain.txtConnectDB.Text = TestData("pw.mdb")
        Answer(Sub(f) dialogPassword.Cancel_Button.PerformClick())
        frmMain.toolMainConnectAccess.PerformClick()

        Assert.Equal("", frmMain.strPassword)
        Assert.Equal(0, frmMain.listbTable.Items.Count)
    End Sub

    <Fact>
    Public Sub DoubleClickTableShowsItsRows()
        frmMain.txtConnectDB.Text = TestData("nwind.mdb")
        frmMain.ConnectDB()
        DoubleClick(frmMain.listbTable, "Shippers")

        Assert.Equal({"ShipperID", "CompanyName", "Phone"}, frmMain.dgvAccessData.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.Name))
        Assert.Equal(3, frmMain.dgvAccessData.Rows.Count)
        Assert.Equal("United Package", frmMain.dgvAccessData.Rows(1).Cells(1).Value)
    End Sub

    <Fact>
    Public Sub DoubleClickQueryShowsItsSql()
        frmMain.txtConnectDB.Text = TestData("nwind.mdb")
        frmMain.ConnectDB()
        DoubleClick(frmMain.listbQuery, "Invoices")

        Assert.Equal("SQL", frmMain.dgvAccessData.Columns(0).Name)
        Assert.StartsWith("SELECT", CStr(frmMain.dgvAccessData.Rows(0).Cells(0).Value))
    End Sub

    <Fact>
    Public Sub UpperCaseExtensionOpensAccdb()
        Dim strPath As String = IO.Path.Combine(IO.Path.GetTempPath(), "SAMPLE.ACCDB")
        IO.File.Copy(TestData("ASampleDatabase.accdb"), strPath, True)
        frmMain.txtConnectDB.Text = strPath
        frmMain.ConnectDB()

        Assert.Equal({"Asset Items"}, frmMain.listbTable.Items.Cast(Of String))
        Assert.Equal(6, frmMain.listbQuery.Items.Count)
        frmMain.DispAccessData("Asset Items")
        Assert.Equal(13, frmMain.dgvAccessData.Columns.Count)
    End Sub

    <Fact>
    Public Sub MissingFileShowsMessageAndNoLists()
        frmMain.txtConnectDB.Text = TestData("nwind.mdb")
        frmMain.ConnectDB()
        frmMain.txtConnectDB.Text = TestData("missing.mdb")
        Dim myAnswered = Answer(Close)
        frmMain.ConnectDB()

        Assert.Single(myAnswered)
        Assert.Equal(0, frmMain.listbTable.Items.Count)
    End Sub

    <Fact>
    Public Sub GetModuleShowsFirstModuleAndFailsWithoutOne()
        frmMain.txtConnectDB.Text = TestData("nwind.mdb")
        Dim myAnswered = Answer(Close)
        frmMain.Get_Module()
        Assert.Single(myAnswered)

        frmMain.txtConnectDB.Text = TestData("DateTestDatabase.mdb")
        Assert.ThrowsAny(Of Exception)(Sub() frmMain.Get_Module())
    End Sub

End Class
