' Lets a user pick an Access .mdb or .accdb file, lists its tables and queries, and shows the rows
' of whichever one is double-clicked in a grid. The button, toolbar and menu handlers clear the
' grid and then call GetAccessFileName, ConnectDB and DispAccessData in that order, so the path in
' txtConnectDB is the shared input for every later step. ConnectDB reads the schema through an
' ADOX catalog and, when the provider rejects a plain connection, prompts through dialogPassword
' and retries with strPassword. DispAccessData opens its own OLE DB connection with the same
' provider choice and password, fills a DataSet and binds its table to the grid.
Option Explicit On
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports ADOX
Imports System.IO

Public Class frmMain

    ''' <summary>
    ''' Read by ConnectDB on a password retry and by DispAccessData to pick its connection string;
    ''' an empty value means the file is opened with no password.
    ''' </summary>
    Public strPassword As String = ""
    Public intSearchRow As Integer = 0

    Public strMsgTitle As String = "AccessTableViewer"

#Region "画面上の処理定義部（ボタンクリック、テキスト変更など）"

    ''' <summary>
    ''' 参照ファイルの場所を決定する「…」ボタンをクリックされた時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnConnectDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnectDB.Click
        ' Unbinding first and pumping messages lets the grid repaint empty before the file dialog
        ' and schema read block the UI thread.
        Me.dgvAccessData.DataSource = Nothing
        Application.DoEvents()
        GetAccessFileName()
        Application.DoEvents()
        ConnectDB()
    End Sub

    ''' <summary>
    ''' テーブル、クエリをダブルクリックした時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub listbTable_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listbTable.DoubleClick
        Me.dgvAccessData.DataSource = Nothing
        Application.DoEvents()
        DispAccessData(Me.listbTable.Text)
    End Sub
    Private Sub listbQuery_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listbQuery.DoubleClick
        Me.dgvAccessData.DataSource = Nothing
        Application.DoEvents()
        DispAccessData(Me.listbQuery.Text)
    End Sub

    ''' <summary>
    ''' データ表示グリッドコントロールをパイントする際の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvAccessData_CellPainting(ByVal sender As Object, _
                                       ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) _
Handles dgvAccessData.CellPainting
        ' A negative column index is the row header, so only header cells of real rows get a
        ' number; the column header row (RowIndex -1) keeps default painting.
        If e.ColumnIndex < 0 And e.RowIndex >= 0 Then
            e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
            Dim rect As Rectangle = e.CellBounds
            ' Shrinking the cell by 2 pixels on each side keeps the right-aligned number off the
            ' header border; RowIndex 0 is drawn as "1".
            rect.Inflate(-2, -2)
            TextRenderer.DrawText(e.Graphics, _
                                  (e.RowIndex + 1).ToString(), _
                                  e.CellStyle.Font, _
                                  rect, _
                                  e.CellStyle.ForeColor, _
                                  TextFormatFlags.Right Or TextFormatFlags.VerticalCenter)
            ' Marking the event handled stops the grid from painting the header again over the
            ' number.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Accessファイルに再接続ボタンをクリックされた時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub toolMainConnectAccess_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolMainConnectAccess.Click
        Me.dgvAccessData.DataSource = Nothing
        Application.DoEvents()
        ConnectDB()

    End Sub

    ''' <summary>
    ''' Accessファイルの選択ボタンをクリックされた時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub toolSetAccessFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolSetAccessFile.Click
        Me.dgvAccessData.DataSource = Nothing
        Application.DoEvents()
        GetAccessFileName()
        Application.DoEvents()
        ConnectDB()
    End Sub

    ''' <summary>
    ''' メニューの検索がクリックされたら実行ダイアログを開く
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub menuMainEditSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuMainEditSearch.Click
        dialogSearch.ShowDialog()
    End Sub

    Private Sub menuMainFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuMainFileExit.Click
        Application.Exit()
    End Sub

#End Region

#Region "プロシージャ～処理部（DB接続など）"
    ''' <summary>
    ''' アクセスファイルの場所を取得する
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub GetAccessFileName()
        ' The path is only replaced on OK, so a cancelled dialog leaves the previous file in place
        ' for the ConnectDB call that follows.
        If ofdAccessFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtConnectDB.Text = ofdAccessFile.FileName
        End If
    End Sub

    ''' <summary>
    ''' Accessファイルを開き、テーブルの一覧を取得する
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ConnectDB()
        ' With no path there is nothing to open, and the lists keep their earlier contents.
        If Me.txtConnectDB.Text = "" Then Exit Sub

        Dim myCatalog As New ADOX.Catalog
        Dim intLoopCount As Integer
        Dim strConnectType As String = ""
        Dim strExtension As String

        ' The lists are cleared before the extension check, so a file with any other extension
        ' leaves both lists empty.
        Me.listbTable.Items.Clear()
        Me.listbQuery.Items.Clear()

        '　拡張子を取得する
        strExtension = System.IO.Path.GetExtension(txtConnectDB.Text).ToLower()

        ' The extension is compared in lower case, so ".MDB" maps as ".mdb". DispAccessData keeps
        ' the same mapping, and the two must match.
        Select Case strExtension
            Case ".mdb"
                strConnectType = "Microsoft.Jet.OLEDB.4.0"
            Case ".accdb"
                strConnectType = "Microsoft.ACE.OLEDB.12.0"
            Case Else
                Exit Sub
        End Select

        '　パスワード無しで接続..試す
        Try
            myCatalog.ActiveConnection = "Provider=" & strConnectType & ";Data Source=" & _
                  txtConnectDB.Text & ";"
        Catch e As Exception
            ' The password prompt depends on the provider's error code for a failed
            ' authentication (0x80040E4D), which is the same in every language.
            Select Case e.HResult
                Case &H80040E4D
                    ' Repeats until a password connects or the dialog is cancelled; each failed
                    ' attempt shows the provider's message and asks again.
                    Do
                        Try
                            '　パスワードが必要な為、パスワード入力ダイアログを開く。
                            '　キャンセルされたら処理を抜ける
                            If InputPassword() = 0 Then Exit Sub

                            '　パスワードを含んだ文字列を用いて再接続
                            myCatalog.ActiveConnection = "Provider=" & strConnectType & ";Data Source=" & _
                              txtConnectDB.Text & ";Jet OLEDB:Database Password=" & strPassword & ";"
                            ' Leaving the loop only after a successful assignment means the
                            ' catalog is connected when the listing below runs.
                            Exit Do
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Loop
                Case Else
                    MessageBox.Show(e.Message)
                    Exit Sub
            End Select
        End Try

        'テーブル一覧を取得して、リストボックスに格納

        If myCatalog.Tables.Count = 0 Then Exit Sub

        Dim strType As String

        ' ADOX reports tables and queries in one Tables collection and tells them apart by Type;
        ' any type other than TABLE or VIEW is skipped.
        For intLoopCount = 0 To myCatalog.Tables.Count - 1
            strType = myCatalog.Tables.Item(intLoopCount).Type.ToString
            Select Case strType
                Case "TABLE"
                    ' The ordinal, case-sensitive prefix test hides names starting with "MSys" but
                    ' lists a name such as "msysData".
                    If Not myCatalog.Tables.Item(intLoopCount).Name.ToString.StartsWith("MSys", StringComparison.Ordinal) Then
                        Me.listbTable.Items.Add(myCatalog.Tables.Item(intLoopCount).Name.ToString)
                    End If
                Case "VIEW"
                    ' Saved queries that ADOX reports as VIEW go to the query list; DispAccessData
                    ' opens them with the same select statement as tables.
                    Me.listbQuery.Items.Add(myCatalog.Tables.Item(intLoopCount).Name.ToString)
            End Select

        Next

    End Sub

    ''' <summary>
    ''' 選択されたテーブル、クエリのデータを表示する
    ''' </summary>
    ''' <param name="S_TargetName"></param>
    ''' <remarks></remarks>
    Public Sub DispAccessData(ByVal S_TargetName As Object)
        Dim myOLEDBDataAdapter As OleDbDataAdapter
        Dim myConnection As OleDbConnection = New OleDbConnection
        Dim myDataSet As New DataSet("TABLEDATA")
        Dim strConnectType As String = ""
        Dim strExtension As String

        '　拡張子を取得する
        strExtension = System.IO.Path.GetExtension(txtConnectDB.Text).ToLower()

        Select Case strExtension
            Case ".mdb"
                strConnectType = "Microsoft.Jet.OLEDB.4.0"
            Case ".accdb"
                strConnectType = "Microsoft.ACE.OLEDB.12.0"
            Case Else
                Exit Sub
        End Select

        '　パスワード無し

        If strPassword = "" Then
            ' Uses the same provider mapping as ConnectDB, so a file listed there opens here with
            ' the same provider and password.
            myConnection.ConnectionString = "Provider=" & strConnectType & ";Data Source=" & _
                txtConnectDB.Text & ";Persist Security Info=False"
        Else
            myConnection.ConnectionString = "Provider=" & strConnectType & ";Data Source=" & _
                txtConnectDB.Text & ";Jet OLEDB:Database Password=" & strPassword & ";Persist Security Info=False"
        End If

        ' Brackets quote the name and any closing bracket inside it is doubled, so "a]b" becomes
        ' "select * from [a]]b]" and names with spaces work too.
        Dim strSelectText As String = "select * from [" & Replace(CStr(S_TargetName), "]", "]]") & "]"

        myOLEDBDataAdapter = New OleDbDataAdapter(strSelectText, myConnection)

        Try
            ' Fill opens the closed connection itself and closes it again afterwards; on failure
            ' the message is shown and the grid stays unbound, as the caller left it.
            myOLEDBDataAdapter.Fill(myDataSet, "TABLE")
            Me.dgvAccessData.DataSource = myDataSet.Tables("TABLE")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' ログイン用パスワードを入力するためのダイアログを設定する
    ''' </summary>
    ''' <remarks></remarks>
    Public Function InputPassword()

        dialogPassword.ShowDialog()

        ' Only Cancel returns 0; any other dialog result returns 1, and ConnectDB then retries
        ' with whatever strPassword holds.
        If dialogPassword.DialogResult = Windows.Forms.DialogResult.Cancel Then
            InputPassword = 0
        Else
            InputPassword = 1
        End If

    End Function

    ''' <summary>
    ''' モジュール情報を取得する
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Get_Module()

        Dim objAccess As Access.Application
        ' Late binding through CreateObject starts a hidden instance of Access, which must be
        ' installed on the machine.
        objAccess = CreateObject("Access.Application")
        objAccess.Visible = False
        objAccess.OpenCurrentDatabase(Me.txtConnectDB.Text)

        ' モジュールの全ての行をメッセージボックスに表示
        MsgBox( _
            objAccess.Modules(0).Lines(1, objAccess.Modules(0).CountOfLines))
    End Sub

    Private Sub mainMenuGetModule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mainMenuGetModule.Click
        Get_Module()
    End Sub

#End Region

End Class
