' Stand-in di WScript.Shell (Windows Script Host), compilato nel programma: sotto Mono, dove non
' c'è COM, CreateObject("WScript.Shell") trova questa classe dal suo ProgId. CreateShortcut dà un
' collegamento che Save scrive, come file di testo, nel percorso chiesto.
<Runtime.InteropServices.ProgId("WScript.Shell")>
Public Class WScriptShell
    Public Function CreateShortcut(Percorso As String) As CollegamentoWScript
        Return New CollegamentoWScript With {.Percorso = Percorso}
    End Function
End Class

Public Class CollegamentoWScript
    Public Percorso As String
    Public TargetPath As String

    Public Sub Save()
        Dim File As String = Percorso.Replace("\"c, IO.Path.DirectorySeparatorChar)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(File))
        IO.File.WriteAllText(File, "[Desktop Entry]" & vbLf & "Type=Application" & vbLf & "Name=" & IO.Path.GetFileNameWithoutExtension(File) & vbLf & "Exec=mono """ & TargetPath & """" & vbLf)
    End Sub
End Class
