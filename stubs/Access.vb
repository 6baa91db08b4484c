' Stand-in for Microsoft Access, the host program that frmMain.Get_Module reaches through COM as
' "Access.Application"; CreateObject finds this class by its ProgId. It lists the database's
' modules through mdbtools (MdbTools.vb). Their VBA text is stored compressed inside the file
' and no served package reads it, so each module is empty here: CountOfLines 0 and Lines "",
' as Access answers for an empty module.
Namespace Global.Microsoft.Office.Interop.Access

    <Global.System.Runtime.InteropServices.ProgId("Access.Application")> _
    Public Class Application
        Public Property Visible As Boolean
        Public ReadOnly Property Modules As New List(Of [Module])

        Public Sub OpenCurrentDatabase(ByVal filepath As String)
            Modules.Clear()
            For Each strName As String In AccessTableViewer.MdbTools.List(filepath, "module")
                Modules.Add(New [Module])
            Next
        End Sub
    End Class

    Public Class [Module]
        Public ReadOnly Property CountOfLines As Integer
            Get
                Return 0
            End Get
        End Property

        Public Function Lines(ByVal Line As Integer, ByVal NumLines As Integer) As String
            Return ""
        End Function
    End Class

End Namespace
