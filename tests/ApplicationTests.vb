Imports System.IO
Imports Xunit

Namespace MyShop
Public Class ApplicationTests

    ' Job 16: the program's start makes its temp folder and opens the login window; its end
    ' removes the folder.
    <Fact>
    Public Sub TempFolderLivesAsLongAsTheProgram()
        NewDatabase()
        ' Clearing the folder name means the checks below see only the folder that the program's
        ' start creates.
        __TempFolder = ""
        Dim folderWhileOpen As Boolean = False
        ' The timer ticks every 50 ms inside the message loop that Run starts. Once the login
        ' window is visible, it records whether the folder exists and closes the window, which
        ' lets Run return.
        Dim clock As New Timer With {.Interval = 50, .Enabled = True}
        AddHandler clock.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                       If TypeOf f Is frmWelcome AndAlso f.Visible Then
                                           clock.Stop()
                                           folderWhileOpen = Directory.Exists(__TempFolder)
                                           f.Close()
                                       End If
                                   Next
                               End Sub
        My.Application.Run(New String() {})
        Assert.True(folderWhileOpen)
        ' Once Run has returned, the folder must have been removed.
        Assert.False(Directory.Exists(__TempFolder))
    End Sub

End Class
End Namespace
