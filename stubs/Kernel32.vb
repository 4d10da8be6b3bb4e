' Stand-in for kernel32's GetPrivateProfileString, a Windows DLL that Mono does not have. It reads
' the INI file itself: the value of key= under [section] (names case-insensitive), else the default.
Imports System.IO
Imports System.Text

Module Kernel32

    Function GetPrivateProfileString(ByVal lpAppName As String, _
    ByVal lpKeyName As String, _
    ByVal lpDefault As String, _
    ByVal lpReturnedString As StringBuilder, _
    ByVal nSize As Integer, _
    ByVal lpFileName As String) As Integer
        Dim value As String = lpDefault
        If File.Exists(lpFileName) Then
            Dim inSection As Boolean = False
            For Each line As String In File.ReadAllLines(lpFileName)
                line = line.Trim()
                If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                    inSection = String.Equals(line.Substring(1, line.Length - 2).Trim(), lpAppName, StringComparison.OrdinalIgnoreCase)
                ElseIf inSection AndAlso line.Contains("=") Then
                    Dim pos As Integer = line.IndexOf("=")
                    If String.Equals(line.Substring(0, pos).Trim(), lpKeyName, StringComparison.OrdinalIgnoreCase) Then
                        value = line.Substring(pos + 1).Trim()
                        Exit For
                    End If
                End If
            Next
        End If
        If value.Length > nSize - 1 Then value = value.Substring(0, Math.Max(nSize - 1, 0))
        lpReturnedString.Clear()
        lpReturnedString.Append(value)
        Return value.Length
    End Function

End Module
