' Stand-in for System.Diagnostics.Process.Start(fileName) where the program hands an address, a
' folder or a document to the desktop: on this machine's Mono that shell-execute fails ("Cannot
' find the specified file"). This class in the program's namespace is found before the imported
' System.Diagnostics.Process and hands the name to xdg-open (Debian's xdg-utils), the code's
' backslashes turned into the machine's separators.
Namespace FreeOCR

    Public Class Process
        Public Shared Function Start(ByVal fileName As String) As Global.System.Diagnostics.Process
            Dim name As String = fileName.Replace("\"c, Path.DirectorySeparatorChar)
            Return Global.System.Diagnostics.Process.Start(New Global.System.Diagnostics.ProcessStartInfo("xdg-open", """" & name & """") With {.UseShellExecute = False})
        End Function
    End Class

End Namespace
