' Stand-in for the Windows shell's opening of a document, which the receipt's print asks for with
' Process.Start(path): Mono on Linux refuses that call («Access denied») for a file that is not a
' program. Here the file is handed to xdg-open (Debian's xdg-utils), which opens it with the
' desktop's program for its type. Being in Namespace MyShop, it is found before System.Diagnostics.
Namespace MyShop
Public Class Process
    Public Shared Function Start(ByVal fileName As String) As System.Diagnostics.Process
        Return System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo("xdg-open", """" & fileName & """") With {.UseShellExecute = False})
    End Function
End Class
End Namespace
