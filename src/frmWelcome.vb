' Login form: on load it points the shared connection string at data.mdb in the application folder
' and lists every user name; on confirmation it loads the chosen user's record into shared state,
' stamps the login time, opens the screen for that user's role and closes itself. The load step
' must run before any LiteManager is created, because each instance copies the shared connection
' string when it is built.
Imports System.Data.OleDb
Imports System.IO

Namespace MyShop
Public Class frmWelcome

    Private Sub frmWelcome_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' String.Format fills the placeholder in the shared string with the full path of
            ' data.mdb next to the executable.
            __ConnectionString = String.Format(__ConnectionString, Path.Combine(Application.StartupPath, "data.mdb"))
            Me.ListBox1.Items.Clear()
            Using LM As New LiteManager
                ' Sorted by the admin flag and then by name, so the two roles form separate groups
                ' in the list.
                Dim Tbl As DataTable = LM.GetTable("SELECT * FROM users ORDER BY is_admin ASC, user_name ASC")
                If Tbl Is Nothing OrElse Tbl.Rows.Count <= 0 Then
                    MsgBox("Ошибка. Пользователи не найдены..", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                For Each dr As DataRow In Tbl.Rows
                    Me.ListBox1.Items.Add(dr.Item("user_name"))
                Next
            End Using
        Catch ex As Exception
            MsgBox("Ошибка. Не удалось загрузить список пользователей." + vbNewLine + ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Me.ListBox1.SelectedItem Is Nothing Then
            MsgBox("Чтобы войти, нужно выбрать пользователя!" + vbNewLine + vbNewLine + _
                   "Выберите имя пользователя в списке, для этого кликните по нему мышкой. Выделенное имя пользователя будет иметь темный фон. После этого " + _
                   "можно смело нажимать на кнопку «Начать работу».", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Try
            Using LM As New LiteManager
                ' OLE DB binds ? placeholders by position, so parameters must be added in the
                ' order of the question marks; the @ names are not matched against anything.
                Dim Cmd As New OleDbCommand("SELECT * FROM users WHERE user_name = ?")
                Cmd.Parameters.Add("@user_name", OleDbType.VarChar).Value = Me.ListBox1.SelectedItem.ToString
                Dim dr As DataRow = LM.GetRow(Cmd)
                If dr Is Nothing Then
                    MsgBox("Ошибка. Пользователь не найден..", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                ' TryParse writes False or 0 into the shared values when parsing fails, so values
                ' from an earlier login are not kept.
                Boolean.TryParse(CStr(dr("is_admin")), __UserIsAdmin)
                Integer.TryParse(CStr(dr("id_users")), __UserID)
                __UserName = CStr(dr("user_name"))
                Cmd = New OleDbCommand("UPDATE users SET last_date = ? WHERE id_users = ?")
                Cmd.Parameters.Add("@last_date", OleDbType.Date).Value = Now
                Cmd.Parameters.Add("@id_users", OleDbType.Integer).Value = __UserID
                LM.ExecuteNonQuery(Cmd)
                If __UserIsAdmin = False Then
                    Dim frm As New frmMain
                    frm.Show()
                Else
                    Dim frm As New frmProductsList
                    frm.Show()
                End If
                Me.Close()
            End Using
        Catch ex As Exception
            MsgBox("Ошибка. Не удалось выполнить вход." + vbNewLine + ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Form-level KeyUp reaches this handler while a child control has focus only when the form's
    ''' KeyPreview is set.
    ''' </summary>
    Private Sub frmWelcome_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
End Namespace
