' Stand-in for Notepad, a host program that isn't here: shows the file it is given in a window.
Imports System.IO

Module Notepad

    Sub Main(ByVal args As String())
        Dim fileName As String = String.Join(" ", args)
        ' Mono's Process.Start drops the backslash of "folder\config.ini"; restore the separator
        ' after the longest folder that exists.
        If Not File.Exists(fileName) Then
            For i As Integer = fileName.Length - 1 To 1 Step -1
                Dim folder As String = fileName.Substring(0, i)
                Dim candidate As String = Path.Combine(folder, fileName.Substring(i))
                If Directory.Exists(folder) AndAlso File.Exists(candidate) Then
                    fileName = candidate
                    Exit For
                End If
            Next
        End If
        Dim form As New Form With {.Text = Path.GetFileName(fileName) & " - Notepad", .Width = 500, .Height = 400}
        form.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .Text = File.ReadAllText(fileName)})
        Application.Run(form)
    End Sub

End Module
