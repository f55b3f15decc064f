' Stands in for Windows' regedit, on the registry of the machine it runs on (Mono's registry here).
' "regedit /e FILE KEY" writes KEY, with all its subkeys and values, to FILE in the .reg format;
' "regedit FILE" imports such a file. Text and DWORD values are the kinds it knows, and
' HKEY_CURRENT_USER is the only root.
Module Regedit

    Private Const sRoot As String = "HKEY_CURRENT_USER\"

    Function Main(ByVal args() As String) As Integer
        Try
            ' Windows' regedit /e given a file and no key exports the whole registry; this stub
            ' takes that form as a usage error.
            If args.Length = 3 AndAlso args(0).ToLowerInvariant() = "/e" Then
                Using rkExport As RegistryKey = Registry.CurrentUser.OpenSubKey(SubKeyPath(args(2)))
                    If rkExport Is Nothing Then Throw New ArgumentException("Cannot export " & args(2) & ": the key does not exist.")
                    Using swExport As New IO.StreamWriter(args(1), False, Text.Encoding.Unicode)
                        swExport.WriteLine("Windows Registry Editor Version 5.00")
                        ExportKey(swExport, args(2), rkExport)
                        swExport.WriteLine()
                    End Using
                End Using
            ElseIf args.Length = 1 Then
                ' Windows' regedit asks for confirmation before importing a file unless given /s;
                ' this stub imports at once without a prompt.
                ImportFile(args(0))
            Else
                Console.Error.WriteLine("usage: regedit /e FILE KEY | regedit FILE")
                Return 2
            End If
            Return 0
        Catch ex As Exception
            Console.Error.WriteLine("regedit: " & ex.Message)
            Return 1
        End Try
    End Function

    ''' <summary>The path under HKEY_CURRENT_USER of a full key name.</summary>
    Private Function SubKeyPath(ByVal keyName As String) As String
        If Not keyName.StartsWith(sRoot, StringComparison.OrdinalIgnoreCase) Then Throw New ArgumentException("Only keys under " & sRoot & " are supported: " & keyName)
        Return keyName.Substring(sRoot.Length)
    End Function

    Private Sub ExportKey(ByVal writer As IO.TextWriter, ByVal keyName As String, ByVal key As RegistryKey)
        writer.WriteLine()
        writer.WriteLine("[" & keyName & "]")
        For Each sName As String In key.GetValueNames()
            Dim sLabel As String = If(sName = "", "@", Quote(sName))
            Select Case key.GetValueKind(sName)
                Case RegistryValueKind.DWord
                    writer.WriteLine(sLabel & "=dword:" & CInt(key.GetValue(sName)).ToString("x8"))
                Case RegistryValueKind.String
                    writer.WriteLine(sLabel & "=" & Quote(CStr(key.GetValue(sName))))
            End Select
        Next
        For Each sSubKey As String In key.GetSubKeyNames()
            Using rkSub As RegistryKey = key.OpenSubKey(sSubKey)
                ExportKey(writer, keyName & "\" & sSubKey, rkSub)
            End Using
        Next
    End Sub

    Private Sub ImportFile(ByVal fileName As String)
        Dim rkCurrent As RegistryKey = Nothing
        For Each sLine As String In IO.File.ReadAllLines(fileName)
            sLine = sLine.Trim()
            If sLine.StartsWith("[") AndAlso sLine.EndsWith("]") Then
                If rkCurrent IsNot Nothing Then rkCurrent.Close()
                ' Windows' regedit reads a [-KEY] line as deleting that key; here such a line
                ' throws, because the name fails the root check.
                rkCurrent = Registry.CurrentUser.CreateSubKey(SubKeyPath(sLine.Substring(1, sLine.Length - 2)))
            ElseIf rkCurrent IsNot Nothing AndAlso (sLine.StartsWith("""") OrElse sLine.StartsWith("@=")) Then
                Dim iPos As Integer = 0
                Dim sName As String = ""
                If sLine.StartsWith("@") Then iPos = 1 Else sName = Unquote(sLine, iPos)
                Dim sData As String = sLine.Substring(iPos + 1)
                If sData.StartsWith("dword:") Then
                    rkCurrent.SetValue(sName, BitConverter.ToInt32(BitConverter.GetBytes(Convert.ToUInt32(sData.Substring(6), 16)), 0), RegistryValueKind.DWord)
                ElseIf sData.StartsWith("""") Then
                    rkCurrent.SetValue(sName, Unquote(sData, 0), RegistryValueKind.String)
                End If
            End If
        Next
        If rkCurrent IsNot Nothing Then rkCurrent.Close()
    End Sub

    Private Function Quote(ByVal text As String) As String
        Return """" & text.Replace("\", "\\").Replace("""", "\""") & """"
    End Function

    ''' <summary>
    ''' Reads the quoted text that starts at pos, undoing Quote, and leaves pos just after its
    ''' closing quote.
    ''' </summary>
    Private Function Unquote(ByVal line As String, ByRef pos As Integer) As String
        Dim sbText As New Text.StringBuilder
        pos += 1
        Do While line(pos) <> """"c
            If line(pos) = "\"c Then pos += 1
            sbText.Append(line(pos))
            pos += 1
        Loop
        pos += 1
        Return sbText.ToString()
    End Function

End Module
