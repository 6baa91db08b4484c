' Stand-in helper for the database engine (Jet/ACE), shared by the stand-ins in stubs/:
' it runs Debian's mdbtools (mdb-ver, mdb-tables, mdb-export, mdb-queries) and checks the
' database password stored in the file's header page, which mdbtools does not check.
Friend Module MdbTools

    ''' <summary>
    ''' Opens the file a connection string names, as the engine does: a missing or unreadable
    ''' file, or a password that differs from the stored one, throws. Returns the file's path.
    ''' </summary>
    Friend Function Open(ByVal strConnection As String) As String
        Dim myBuilder As New Common.DbConnectionStringBuilder
        Dim objPassword As Object = Nothing
        Dim strPath As String
        Dim strStored As String

        myBuilder.ConnectionString = strConnection
        strPath = CStr(myBuilder("Data Source"))
        Run("mdb-ver", strPath)
        myBuilder.TryGetValue("Jet OLEDB:Database Password", objPassword)
        strStored = StoredPassword(strPath)
        If strStored <> "" And strStored <> CStr(objPassword) Then
            Throw New Runtime.InteropServices.COMException("パスワードが正しくありません。", &H80040E4D)
        End If
        Return strPath
    End Function

    ''' <summary>
    ''' The names of one kind of object in the file: table, query or module.
    ''' </summary>
    Friend Function List(ByVal strPath As String, ByVal strKind As String) As String()
        Return Run("mdb-tables", "-1", "-t", strKind, strPath).Split(New Char() {ChrW(10)}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>
    ''' Runs an mdbtools program and returns what it prints; a failure throws with its message.
    ''' </summary>
    Friend Function Run(ByVal strTool As String, ByVal ParamArray strArgs() As String) As String
        Dim myInfo As New ProcessStartInfo(strTool)
        Dim strOutput As String
        Dim strError As String

        For Each strArg As String In strArgs
            myInfo.Arguments &= " """ & strArg.Replace("\", "\\").Replace("""", "\""") & """"
        Next
        myInfo.UseShellExecute = False
        myInfo.RedirectStandardOutput = True
        myInfo.RedirectStandardError = True
        myInfo.StandardOutputEncoding = Text.Encoding.UTF8
        Using myProcess As Process = Process.Start(myInfo)
            strOutput = myProcess.StandardOutput.ReadToEnd()
            strError = myProcess.StandardError.ReadToEnd()
            myProcess.WaitForExit()
            If myProcess.ExitCode <> 0 Then Throw New Exception(strError.Trim())
        End Using
        Return strOutput
    End Function

    ''' <summary>
    ''' The database password in the header page (Jet3: 20 single-byte characters; Jet4 and
    ''' ACE: 20 UTF-16 characters masked with the creation date), "" where there is none.
    ''' </summary>
    Private Function StoredPassword(ByVal strPath As String) As String
        Dim bytPage(&H97) As Byte
        Dim bytKey() As Byte = {&HC7, &HDA, &H39, &H6B}
        Dim bytMask() As Byte
        Dim intState(255) As Integer
        Dim intSwap As Integer
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer

        Using myStream As IO.FileStream = IO.File.OpenRead(strPath)
            myStream.Read(bytPage, 0, bytPage.Length)
        End Using

        ' RC4 over the 126 (Jet3) or 128 bytes from 0x18
        For i = 0 To 255
            intState(i) = i
        Next
        For i = 0 To 255
            j = (j + intState(i) + bytKey(i Mod 4)) And 255
            intSwap = intState(i) : intState(i) = intState(j) : intState(j) = intSwap
        Next
        i = 0 : j = 0
        For k = 0 To If(bytPage(&H14) = 0, 125, 127)
            i = (i + 1) And 255
            j = (j + intState(i)) And 255
            intSwap = intState(i) : intState(i) = intState(j) : intState(j) = intSwap
            bytPage(&H18 + k) = bytPage(&H18 + k) Xor intState((intState(i) + intState(j)) And 255)
        Next

        If bytPage(&H14) = 0 Then
            Return Text.Encoding.GetEncoding(28591).GetString(bytPage, &H42, 20).Split(ChrW(0))(0)
        End If
        bytMask = BitConverter.GetBytes(CInt(Fix(BitConverter.ToDouble(bytPage, &H72))))
        For k = 0 To 39
            bytPage(&H42 + k) = bytPage(&H42 + k) Xor bytMask(k Mod 4)
        Next
        Return Text.Encoding.Unicode.GetString(bytPage, &H42, 40).Split(ChrW(0))(0)
    End Function

End Module
