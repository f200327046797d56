' Stand-in for the Scripting runtime's FileSystemObject (COM, not on this machine). It is built
' into the program so that CreateObject("Scripting.FileSystemObject") finds it by its ProgId, and
' it holds only the member that the program calls.
<System.Runtime.InteropServices.ProgId("Scripting.FileSystemObject")> _
Public Class FileSystemObject

    ''' <summary>
    ''' The folder that holds the last item of a Windows path (\ or / between folders), or "" when
    ''' the path has no folder part. "C:\a\b" gives "C:\a", "C:\a" gives "C:\".
    ''' </summary>
    Public Function GetParentFolderName(ByVal Path As String) As String
        Dim Polozka As String = Path.TrimEnd("\"c, "/"c)
        Dim Konec As Integer = Polozka.LastIndexOfAny(New Char() {"\"c, "/"c})
        If Konec < 0 Then Return ""
        Dim Slozka As String = Polozka.Substring(0, Konec).TrimEnd("\"c, "/"c)
        If Slozka = "" OrElse Slozka.EndsWith(":") Then Return Polozka.Substring(0, Konec + 1)
        Return Slozka
    End Function

End Class
