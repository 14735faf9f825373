' Shows the product table in a searchable grid and lets the user add, edit or delete products.
' UpdateList runs one parameterised LIKE query through LiteManager and fills the grid row by row,
' reporting progress on a bar. UpdateStat fills the total count and the latest update time labels.
' The grid rows carry each product's id in Tag, which the edit and delete paths read. On load, the
' stats are fetched first and then the full list.
Imports System.Data.OleDb

Namespace MyShop
Public Class frmProductsList
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        ' An empty search becomes the pattern "%%", which matches every row whose article or name
        ' is not null.
        UpdateList("")
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        UpdateList(tbSearch.Text)
    End Sub

    ''' <summary>
    ''' The inputs are disabled because Application.DoEvents below processes user input mid-load,
    ''' and a second click could otherwise start a nested reload.
    ''' </summary>
    Private Sub UpdateList(ByVal search As String)
        btnAdd.Enabled = False
        btnShowAll.Enabled = False
        tbSearch.Enabled = False
        btnSearch.Enabled = False
        dgvSearchResult.Visible = False
        tlpProgress.Visible = True
        Try
            Using db As New LiteManager
                Dim cmd As New OleDbCommand("SELECT id_products, article, product_name, count, price FROM products " & _
                        "WHERE article LIKE ? OR product_name LIKE ? ORDER BY article ASC, product_name ASC")
                cmd.Parameters.Add("@search", OleDbType.VarChar).Value = String.Format("%{0}%", search)
                cmd.Parameters.Add("@search2", OleDbType.VarChar).Value = String.Format("%{0}%", search)
                Dim result As DataTable = db.GetTable(cmd)

                ' Columns 0 to 5 are article, name, count, price, edit and delete, so the price
                ' format goes on index 3 and the name column keeps its default alignment.
                dgvSearchResult.Rows.Clear()

                dgvSearchResult.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvSearchResult.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvSearchResult.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvSearchResult.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvSearchResult.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                dgvSearchResult.Columns(3).DefaultCellStyle.Format = "##,###,##0.00"

                ' Lets the hidden grid and the visible progress panel repaint before the row loop
                ' starts.
                Application.DoEvents()
                ProgressBar1.Value = 0
                ProgressBar1.Maximum = result.Rows.Count
                Dim stepProgress As Integer = 0
                Dim progress As Integer = 0
                ' The bar is redrawn only every stepProgress rows on large results. For 3000 rows
                ' the step is 300. For 8000 rows it is 1600. For 1000 or fewer rows, or exactly
                ' 5000, the step stays 0 and the bar updates on every row.
                If (ProgressBar1.Maximum > 1000) AndAlso (ProgressBar1.Maximum < 5000) Then
                    stepProgress = CInt(ProgressBar1.Maximum * 10 / 100)
                ElseIf ProgressBar1.Maximum > 5000 Then
                    stepProgress = CInt(ProgressBar1.Maximum * 20 / 100)
                End If
                For Each row As DataRow In result.Rows
                    dgvSearchResult.Rows.Add(row("article"), row("product_name"), _
                                        row("count"), row("price"), "Редактировать", "Удалить")
                    ' The grid cells hold only display values, so the row Tag stores the id that
                    ' edit and delete need.
                    dgvSearchResult.Rows(dgvSearchResult.Rows.Count - 1).Tag = row("id_products")
                    ' Products with no stock left are drawn in silver.
                    If row("count") <= 0 Then
                        dgvSearchResult.Rows(dgvSearchResult.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Silver
                    End If
                    progress = progress + 1
                    If (stepProgress <= 0) OrElse (progress Mod stepProgress = 0) Then
                        ProgressBar1.Value = progress
                        Application.DoEvents()
                    End If
                Next
                ' Sets the final value, because the last row count may not be a multiple of the
                ' step.
                ProgressBar1.Value = progress
                Application.DoEvents()
            End Using
        Catch ex As Exception
            MsgBox("Ошибка. Неудалось загрузить список товаров." + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
        End Try
        ' Runs after both success and failure, so the form never stays locked.
        btnAdd.Enabled = True
        btnShowAll.Enabled = True
        tbSearch.Enabled = True
        btnSearch.Enabled = True
        dgvSearchResult.Visible = True
        tlpProgress.Visible = False

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frmEdit As New frmProductEdit(dgvSearchResult)
        ' A Tag of 0 marks a new product. The edit path instead passes the row's id.
        frmEdit.Tag = 0
        frmEdit.Owner = Me
        frmEdit.ShowDialog()
        frmEdit.Dispose()
        ' Only the statistics are refreshed here. The list is not requeried.
        UpdateStat()
    End Sub

    Private Sub dgvSearchResult_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSearchResult.CellContentClick
        ' Columns 4 and 5 are the edit and delete button columns, so these indexes follow the
        ' column order set in the designer. A click on a header (row -1) does nothing.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = 4 Then
            Dim frmEdit As New frmProductEdit(dgvSearchResult.Rows(e.RowIndex))
            frmEdit.Tag = dgvSearchResult.Rows(e.RowIndex).Tag
            frmEdit.Owner = Me
            frmEdit.ShowDialog()
            frmEdit.Dispose()
            UpdateStat()
        ElseIf e.ColumnIndex = 5 Then
            If MsgBox(String.Format("Вы действительно хотите удалить товар ""{0}"" (арт. № {1}) из базы данных?" & vbCrLf _
                        & "Обратите внимание, восстановить данные после удаления будет невозможно.", _
                        dgvSearchResult.Rows(e.RowIndex).Cells(1).Value, dgvSearchResult.Rows(e.RowIndex).Cells(0).Value), _
                        MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Удаление товара") = MsgBoxResult.No Then
                Exit Sub
            End If
            Try
                Using db As New LiteManager
                    ' The id goes through CLng before it is joined into the SQL, so only a number
                    ' can reach the statement.
                    db.ExecuteNonQuery("DELETE FROM products WHERE id_products = " + CLng(dgvSearchResult.Rows(e.RowIndex).Tag.ToString).ToString)
                End Using
                ' The grid row is removed only after the database delete returns without an
                ' exception.
                dgvSearchResult.Rows.Remove(dgvSearchResult.Rows(e.RowIndex))
                UpdateStat()
            Catch ex As Exception
                MsgBox("При удалении товара из БД произошла ошибка." + vbCrLf + vbCrLf + ex.Message, _
                    MsgBoxStyle.Critical, "Ошибка")
            End Try
        End If
    End Sub

    Private Sub frmProductsList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UpdateStat()
        UpdateList("")
    End Sub

    Private Sub UpdateStat()
        Try
            Using db As New LiteManager
                ' Ordering by date_update descending makes TOP 1 the most recent row, and the
                ' subquery adds the total count to that same row.
                Dim row As DataRow = db.GetRow("SELECT TOP 1 (SELECT COUNT(*) FROM products) AS totalCount, date_update FROM products ORDER BY date_update DESC")
                ' An empty table yields no row. Exit Sub still disposes db through the Using
                ' block.
                If row Is Nothing Then
                    lblTotalCount.Text = "0"
                    lblLastUpdate.Text = "<нет данных>"
                    Exit Sub
                End If
                lblTotalCount.Text = row("totalCount")
                lblLastUpdate.Text = CDate(row("date_update")).ToString
            End Using
        Catch ex As Exception
        End Try
    End Sub

    Private Sub tbSearch_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSearch.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' Enter triggers the same search as the button, and the search handler does not use
            ' the event arguments.
            btnSearch_Click(btnSearch, Nothing)
        End If
    End Sub
End Class
End Namespace
