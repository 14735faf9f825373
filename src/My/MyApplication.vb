Namespace My
    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Try
                'Создаем уникальную подпапку
                Randomize()
                Dim txt As String = ""
                Dim i As Integer
                ' Eleven random numbers from 0 to 999 plus the tick count make a digits-only,
                ' variable-length folder name.
                For i = 0 To 10
                    txt &= Int(Rnd() * 1000).ToString
                Next
                txt &= Now.Ticks.ToString
                ' The folder is made in the system's temp folder. The user's stored TEMP, read
                ' here before, does not exist under Mono, so no folder was made.
                __TempFolder = System.IO.Path.Combine(System.IO.Path.GetTempPath(), txt)
                Dim dInf As System.IO.DirectoryInfo
                dInf = New System.IO.DirectoryInfo(__TempFolder)
                If Not dInf.Exists Then dInf.Create()
            Catch ex As Exception

            End Try
        End Sub

        Private Sub MyApplication_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown
            Try
                'TEMP
                Dim dInf As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(__TempFolder)
                ' Recursive delete removes everything inside; any failure is swallowed so shutdown
                ' continues.
                If dInf.Exists Then dInf.Delete(True)
            Catch ex As Exception

            End Try

        End Sub
    End Class
End Namespace
