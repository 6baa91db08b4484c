' Stand-in for ADOX (Microsoft ADO Ext. for DDL and Security), which reaches the Jet/ACE engine
' on Windows. The Catalog lists a file's tables ("TABLE") and saved queries ("VIEW") through
' mdbtools (MdbTools.vb); only the members frmMain calls are here.
Namespace Global.ADOX

    Public Class Catalog
        Public ReadOnly Property Tables As New List(Of Table)

        Public WriteOnly Property ActiveConnection As String
            Set(ByVal value As String)
                Dim strPath As String = AccessTableViewer.MdbTools.Open(value)
                Tables.Clear()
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
