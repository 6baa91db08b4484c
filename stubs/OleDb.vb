' Stand-in for System.Data.OleDb with the Jet/ACE provider, which Mono does not implement. It
' reads the file through mdbtools (MdbTools.vb): a table's rows from mdb-export, and for a saved
' query, which no served package executes, its SQL text from mdb-queries in one column, SQL.
' Declared in the program's own source, it takes precedence over the framework's types.
Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Public Property ConnectionString As String
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly strSelectText As String
        Private ReadOnly myConnection As OleDbConnection

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            strSelectText = selectCommandText
            myConnection = selectConnection
        End Sub

        ''' <summary>
        ''' Runs "select * from [NAME]" into a new table of the data set; returns its row count.
        ''' </summary>
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Dim strPath As String = AccessTableViewer.MdbTools.Open(myConnection.ConnectionString)
            Dim myTable As New DataTable(srcTable)

            If Not strSelectText.StartsWith("select * from [") Or Not strSelectText.EndsWith("]") Then
                Throw New Exception("SQL ステートメントが正しくありません。: " & strSelectText)
            End If
            Dim strName As String = Mid(strSelectText, 16, Len(strSelectText) - 16).Replace("]]", "]")
            If Array.IndexOf(AccessTableViewer.MdbTools.List(strPath, "table"), strName) >= 0 Then
                Using myParser As New FileIO.TextFieldParser(New IO.StringReader(AccessTableViewer.MdbTools.Run("mdb-export", strPath, strName)))
                    myParser.SetDelimiters(",")
                    For Each strColumn As String In myParser.ReadFields()
                        myTable.Columns.Add(strColumn)
                    Next
                    Do Until myParser.EndOfData
                        myTable.Rows.Add(myParser.ReadFields())
                    Loop
                End Using
            ElseIf Array.IndexOf(AccessTableViewer.MdbTools.List(strPath, "query"), strName) >= 0 Then
                myTable.Columns.Add("SQL")
                myTable.Rows.Add(AccessTableViewer.MdbTools.Run("mdb-queries", strPath, strName).TrimEnd())
            Else
                Throw New Exception("入力テーブルまたはクエリ '" & strName & "' が見つかりませんでした。")
            End If
            dataSet.Tables.Add(myTable)
            Return myTable.Rows.Count
        End Function
    End Class

End Namespace
