' Stand-in for ADOX (Microsoft ADO Ext. for DDL and Security), which reaches the Jet/ACE engine
' on Windows. The Catalog lists a file's tables ("TABLE") and saved queries ("VIEW") through
' mdbtools (MdbTools.vb); only the members frmMain calls are here.
Namespace Global.ADOX

    Public Class Catalog
        Private myTables As List(Of Table)

        ''' <summary>
        ''' As in ADOX, reading the tables of a catalog that never connected throws.
        ''' </summary>
        Public ReadOnly Property Tables As List(Of Table)
            Get
                If myTables Is Nothing Then Throw New InvalidOperationException("オブジェクトが閉じている場合は、操作は許可されません。")
                Return myTables
            End Get
        End Property

        Public WriteOnly Property ActiveConnection As String
            Set(ByVal value As String)
                Dim strPath As String = AccessTableViewer.MdbTools.Open(value)
                myTables = New List(Of Table)
                For Each strName As String In AccessTableViewer.MdbTools.List(strPath, "table")
                    Tables.Add(New Table With {.Name = strName, .Type = "TABLE"})
                Next
                For Each strName As String In AccessTableViewer.MdbTools.List(strPath, "query")
                    Tables.Add(New Table With {.Name = strName, .Type = "VIEW"})
                Next
            End Set
        End Property
    End Class

    Public Class Table
        Public Property Name As String
        Public Property [Type] As String
    End Class

End Namespace
