' Stand-in for WScript.Shell of the Windows Script Host, which CreateObject reaches through COM
' on Windows: Rezept-Verwaltung asks it for a desktop shortcut. Its shortcut writes a plain text
' file with the shortcut's settings where the .lnk file would go.
Imports System.IO

<Runtime.InteropServices.ProgId("WScript.Shell")>
Public Class WshShell

    Public Function CreateShortcut(ByVal path As String) As WshShortcut
        Return New WshShortcut(path)
    End Function

End Class

Public Class WshShortcut
    Public ReadOnly Property FullName As String
    Public Property TargetPath As String = ""
    Public Property Arguments As String = ""
    Public Property WorkingDirectory As String = ""
    Public Property IconLocation As String = ""

    Friend Sub New(path As String)
        FullName = path
    End Sub

    Public Sub Save()
        Directory.CreateDirectory(Path.GetDirectoryName(FullName))
        File.WriteAllLines(FullName, {"TargetPath=" & TargetPath, "Arguments=" & Arguments,
                                      "WorkingDirectory=" & WorkingDirectory, "IconLocation=" & IconLocation})
    End Sub
End Class
