' A product edit dialog that checks the article, name and price fields, then inserts a new product
' or updates an existing one in the products table through LiteManager and OleDb commands. The
' form's Tag carries the product id and must be set before the form loads. A positive Tag makes
' Load fill the fields and remember the stored stock in _OpenCount, and makes Save run an update.
' Stock added to a new product, or changed on an existing one, is logged as a reports row. After
' saving, the form writes the values back into the grid row or grid it was given, then closes.
Imports System.Data.OleDb

Namespace MyShop
Public Class frmProductEdit

    ''' <summary>
    ''' Stock count as read on load. Save compares it with the edited count to size the movement
    ''' report. It stays 0 for a new product or when the stored count does not parse.
    ''' </summary>
    Private _OpenCount As Integer = 0
    ''' <summary>
    ''' Set only by the row constructor. When present, Save rewrites this row's cells in place
    ''' instead of touching _GridView.
    ''' </summary>
    Private _Row As DataGridViewRow
    ''' <summary>
    ''' Set only by the grid constructor. Save appends a row to it, but only for a newly inserted
    ''' product.
    ''' </summary>
    Private _GridView As DataGridView

    Public Sub New()
        Me.InitializeComponent()
    End Sub

    Public Sub New(ByVal row As DataGridViewRow)
        Me._Row = row
        Me.InitializeComponent()
    End Sub

    Public Sub New(ByVal gv As DataGridView)
        Me._GridView = gv
        Me.InitializeComponent()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validates, checks that the article is unique, writes the product and any stock report inside
    ''' one LiteManager scope, then updates the calling grid. Every exit before the Using block
    ''' leaves the database untouched.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try

            ' A failed required-field check paints the box red and focuses it. The TextChanged
            ' handlers undo the colouring once the text is non-blank.
            If Me.tbArticle.Text.Trim().Length <= 0 Then
                MsgBox("Необходимо указать артикульный номер!", MsgBoxStyle.Exclamation)
                Me.tbArticle.BackColor = Color.Red
                Me.tbArticle.ForeColor = Color.White
                Me.tbArticle.Focus()
                Exit Sub
            End If

            If Me.tbProductName.Text.Trim().Length <= 0 Then
                MsgBox("Необходимо указать наименование!", MsgBoxStyle.Exclamation)
                Me.tbProductName.BackColor = Color.Red
                Me.tbProductName.ForeColor = Color.White
                Me.tbProductName.Focus()
                Exit Sub
            End If

            If Me.tbPrice.Text.Trim().Length <= 0 Then
                MsgBox("Необходимо указать цену за ед.!", MsgBoxStyle.Exclamation)
                Me.tbPrice.BackColor = Color.Red
                Me.tbPrice.ForeColor = Color.White
                Me.tbPrice.Focus()
                Exit Sub
            End If

            ' A blank count becomes "0" so the Integer parameters and the numeric comparisons on
            ' tbCount.Text below, which convert the text implicitly, always receive a number.
            If String.IsNullOrEmpty(Me.tbCount.Text) Then
                Me.tbCount.Text = "0"
            End If

            Dim id As Integer = 0
            ' A missing or non-numeric Tag leaves id at 0, which selects the insert path.
            Integer.TryParse(Me.Tag, id)

            Dim productId As Integer = 0

            Using lite As LiteManager = New LiteManager()
                Dim cmd As OleDbCommand

                ' New product: any existing row with this article blocks the save.
                If id <= 0 Then
                    cmd = New OleDbCommand("SELECT COUNT(*) FROM products WHERE article = ?")
                    cmd.Parameters.Add("@article", OleDbType.WChar).Value = Me.tbArticle.Text

                    If lite.ExecuteScalar(cmd) > 0 Then
                        MsgBox(String.Format("Артикульный номер ""{0}"" уже занят!" & vbNewLine & _
                                                "Нельзя использовать один и тот же  артикульный номер для разных товаров." & _
                                                vbNewLine & "Укажите другой артикульный номер и повторите попытку.", Me.tbArticle.Text), _
                            MsgBoxStyle.Exclamation + vbOKOnly)
                        Exit Sub
                    End If
                Else
                    ' Edit: if this same product already holds the article, the article is
                    ' unchanged and needs no further check. Otherwise any other holder blocks the
                    ' save. For example, renaming product 5 from A1 to B2 is refused when product
                    ' 9 already has B2.
                    cmd = New OleDbCommand("SELECT COUNT(*) FROM products WHERE article = ? AND id_products = ?")
                    cmd.Parameters.Add("@article", OleDbType.WChar).Value = Me.tbArticle.Text
                    cmd.Parameters.Add("@id_products", OleDbType.Integer).Value = id

                    If lite.ExecuteScalar(cmd) <= 0 Then
                        cmd = New OleDbCommand("SELECT COUNT(*) FROM products WHERE article = ?")
                        cmd.Parameters.Add("@article", OleDbType.WChar).Value = Me.tbArticle.Text

                        If lite.ExecuteScalar(cmd) > 0 Then
                            MsgBox(String.Format("Артикульный номер ""{0}"" уже занят!" & vbNewLine & _
                                                "Нельзя использовать один и тот же  артикульный номер для разных товаров." & _
                                                vbNewLine & "Укажите другой артикульный номер и повторите попытку.", Me.tbArticle.Text), _
                                MsgBoxStyle.Exclamation + vbOKOnly)
                            Exit Sub
                        End If
                    End If
                End If

                If id <= 0 Then
                    ' id_categories is fixed at 0, and both dates get the current time. The
                    ' parameters are bound by position, so the Add calls must follow the column
                    ' order.
                    cmd = New OleDbCommand("INSERT INTO products (id_categories, article, product_name, price, [count], date_created," & _
                            " date_update, id_users, comments) VALUES (0, ?, ?, ?, ?, ?, ?, ?, ?)")
                    cmd.Parameters.Add("@article", OleDbType.WChar).Value = Me.tbArticle.Text
                    cmd.Parameters.Add("@product_name", OleDbType.WChar).Value = Me.tbProductName.Text
                    cmd.Parameters.Add("@price", OleDbType.Double).Value = StringToDouble(Me.tbPrice.Text)
                    cmd.Parameters.Add("@count", OleDbType.Integer).Value = Me.tbCount.Text
                    cmd.Parameters.Add("@date_created", OleDbType.Date).Value = Now()
                    cmd.Parameters.Add("@date_update", OleDbType.Date).Value = Now()
                    cmd.Parameters.Add("@id_users", OleDbType.Integer).Value = __UserID
                    cmd.Parameters.Add("@comments", OleDbType.WChar).Value = Me.tbComments.Text
                    lite.ExecuteNonQuery(cmd)

                    ' This reuses the insert command with its eight parameters, so these
                    ' placeholders must stay in the same order as in the INSERT above. OleDb
                    ' binds ? by position, not by name. Matching every stored value finds the
                    ' row just inserted, and the most recently updated row wins. The new row of
                    ' the list takes this id, whatever the stock.
                    cmd.CommandText = "SELECT TOP 1 id_products FROM products WHERE id_categories = 0 AND article = ?" & _
                            " AND product_name = ? AND price = ? AND [count] = ? AND date_created = ? AND date_update = ?" & _
                            " AND id_users = ? AND comments = ? ORDER BY date_update DESC"
                    Integer.TryParse(lite.ExecuteScalar(cmd), productId)

                    ' A new product with opening stock gets one report of type 1 for the whole
                    ' count. A count of 12 logs +12, and a count of 0 logs nothing. productId is 0
                    ' here if the lookup above failed.
                    If Me.tbCount.Text > 0 Then
                        cmd = New OleDbCommand("INSERT INTO reports (id_products, id_users, [type], [count], comments, date_created)" & _
                            " VALUES (?, ?, ?, ?, ?, ?)")
                        cmd.Parameters.Add("@id_products", OleDbType.Integer).Value = productId
                        cmd.Parameters.Add("@id_users", OleDbType.Integer).Value = __UserID
                        cmd.Parameters.Add("@type", OleDbType.Integer).Value = 1
                        cmd.Parameters.Add("@count", OleDbType.Integer).Value = Me.tbCount.Text
                        cmd.Parameters.Add("@comments", OleDbType.WChar).Value = ""
                        cmd.Parameters.Add("@date_created", OleDbType.Date).Value = Now()
                        lite.ExecuteNonQuery(cmd)
                    End If
                Else
                    ' date_created and id_categories are left as stored. The id for the WHERE
                    ' clause is added last to match the final placeholder.
                    cmd = New OleDbCommand("UPDATE products SET article = ?, product_name = ?, price = ?, [count] = ?, date_update = ?," & _
                        " id_users = ?, comments = ? WHERE id_products = ?")
                    cmd.Parameters.Add("@article", OleDbType.WChar).Value = Me.tbArticle.Text
                    cmd.Parameters.Add("@product_name", OleDbType.WChar).Value = Me.tbProductName.Text
                    cmd.Parameters.Add("@price", OleDbType.Double).Value = StringToDouble(Me.tbPrice.Text)
                    cmd.Parameters.Add("@count", OleDbType.Integer).Value = Me.tbCount.Text
                    cmd.Parameters.Add("@date_update", OleDbType.Date).Value = Now()
                    cmd.Parameters.Add("@id_users", OleDbType.Integer).Value = __UserID
                    cmd.Parameters.Add("@comments", OleDbType.WChar).Value = Me.tbComments.Text
                    cmd.Parameters.Add("@id_products", OleDbType.Integer).Value = id
                    lite.ExecuteNonQuery(cmd)

                    ' rType carries the direction and rCount the positive size of the change.
                    ' Loaded 10 and saved 7 gives type -1 with count 3. Loaded 10 and saved 15
                    ' gives type 1 with count 5. Equal counts write no report.
                    If Me._OpenCount <> Me.tbCount.Text Then
                        Dim rType As Integer = 0
                        Dim rCount As Integer = 0

                        If Me._OpenCount > Me.tbCount.Text Then
                            rType = -1
                            rCount = Me._OpenCount - Me.tbCount.Text
                        End If

                        If Me._OpenCount < Me.tbCount.Text Then
                            rType = 1
                            rCount = Me.tbCount.Text - Me._OpenCount
                        End If

                        cmd = New OleDbCommand("INSERT INTO reports (id_products, id_users, [type], [count], comments, date_created)" & _
                            " VALUES (?, ?, ?, ?, ?, ?)")
                        cmd.Parameters.Add("@id_products", OleDbType.Integer).Value = id
                        cmd.Parameters.Add("@id_users", OleDbType.Integer).Value = __UserID
                        cmd.Parameters.Add("@type", OleDbType.Integer).Value = rType
                        cmd.Parameters.Add("@count", OleDbType.Integer).Value = rCount
                        cmd.Parameters.Add("@comments", OleDbType.WChar).Value = ""
                        cmd.Parameters.Add("@date_created", OleDbType.Date).Value = Now()
                        lite.ExecuteNonQuery(cmd)
                    End If
                End If
            End Using

            ' Reached only after the Using block has finished every command without an exception.
            MsgBox("Данные успешно сохранены!", MsgBoxStyle.Information)

            ' Cells 0 to 3 hold article, name, count and price. A zero or negative count greys the
            ' row, and a positive count restores normal text colour.
            If Me._Row IsNot Nothing Then
                Me._Row.Cells(0).Value = Me.tbArticle.Text
                Me._Row.Cells(1).Value = Me.tbProductName.Text
                Me._Row.Cells(2).Value = Me.tbCount.Text
                Me._Row.Cells(3).Value = StringToDouble(Me.tbPrice.Text)
                If Me.tbCount.Text <= 0 Then
                    Me._Row.DefaultCellStyle.ForeColor = Color.Silver
                Else
                    Me._Row.DefaultCellStyle.ForeColor = SystemColors.WindowText
                End If
            Else
                ' Only inserts add a row. Editing through the grid constructor changes the
                ' database but leaves the grid as it was.
                If id <= 0 AndAlso Me._GridView IsNot Nothing Then
                    Me._GridView.Rows.Add(Me.tbArticle.Text, Me.tbProductName.Text, Me.tbCount.Text, _
                        StringToDouble(Me.tbPrice.Text), "Редактировать", "Удалить")
                    ' The new row's Tag holds the id found after the insert, so a later edit of
                    ' that row can be opened with it.
                    Me._GridView.Rows(Me._GridView.Rows.Count - 1).Tag = productId
                    If Me.tbCount.Text <= 0 Then
                        Me._GridView.Rows(Me._GridView.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Silver
                    Else
                        Me._GridView.Rows(Me._GridView.Rows.Count - 1).DefaultCellStyle.ForeColor = SystemColors.WindowText
                    End If
                End If
            End If

            Me.Close()
        Catch ex As Exception
            MsgBox("Ошибка. Не удалось сохранить товар." & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical + vbOKOnly, "Ошибка")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the movement report modally for this product, passing its id through Tag. The dialog
    ''' is disposed explicitly because a form shown with ShowDialog is not disposed on close.
    ''' </summary>
    Private Sub btnReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReport.Click
        Dim frm As frmMoveReport = New frmMoveReport()
        frm.Tag = Me.Tag
        frm.lblProductName.Text = Me.tbProductName.Text & " (арт. № " & Me.tbArticle.Text & ")"
        frm.Owner = Me
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Same pattern as the movement report, opening the payment report for this product's bookings.
    ''' </summary>
    Private Sub btnBookings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBookings.Click
        Dim frm As frmPaymentReport = New frmPaymentReport()
        frm.Tag = Me.Tag
        frm.lblProductName.Text = Me.tbProductName.Text & " (арт. № " & Me.tbArticle.Text & ")"
        frm.Owner = Me
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' This handler and the next two reset the colours set by failed validation as soon as the
    ''' field holds non-blank text.
    ''' </summary>
    Private Sub tbArticle_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbArticle.TextChanged
        If Me.tbArticle.Text.Trim().Length > 0 Then
            Me.tbArticle.BackColor = SystemColors.Window
            Me.tbArticle.ForeColor = SystemColors.WindowText
        End If
    End Sub

    Private Sub tbProductName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbProductName.TextChanged
        If Me.tbProductName.Text.Trim().Length > 0 Then
            Me.tbProductName.BackColor = SystemColors.Window
            Me.tbProductName.ForeColor = SystemColors.WindowText
        End If
    End Sub

    Private Sub tbPrice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPrice.TextChanged
        If Me.tbPrice.Text.Trim().Length > 0 Then
            Me.tbPrice.BackColor = SystemColors.Window
            Me.tbPrice.ForeColor = SystemColors.WindowText
        End If
    End Sub

    ''' <summary>
    ''' Lets through only backspace (8), comma (44), period (46) and the digits 0–9 (48–57). Every
    ''' other typed key is swallowed by setting Handled.
    ''' </summary>
    Private Sub tbPrice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbPrice.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 46) Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only backspace and digits are allowed, so the count cannot be typed with a sign or a decimal
    ''' separator.
    ''' </summary>
    Private Sub tbCount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbCount.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs only for a positive Tag. A new product keeps empty fields and the default button
    ''' states.
    ''' </summary>
    Private Sub frmProductEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If Me.Tag > 0 Then
                Using lite As LiteManager = New LiteManager()
                    ' Both subqueries count rows tied to this product. All three placeholders
                    ' receive the same id, in order: bookings, reports, product.
                    Dim cmd As OleDbCommand = New OleDbCommand("SELECT *, (SELECT COUNT(*) FROM bookings WHERE id_products = ?)" & _
                            " AS totalBookings, (SELECT COUNT(*) FROM reports WHERE id_products = ?) AS totalReports FROM products" & _
                            " WHERE id_products = ?")
                    cmd.Parameters.Add("@id_bookings", OleDbType.Integer).Value = Me.Tag
                    cmd.Parameters.Add("@id_reports", OleDbType.Integer).Value = Me.Tag
                    cmd.Parameters.Add("@id_products", OleDbType.Integer).Value = Me.Tag
                    Dim row As DataRow = lite.GetRow(cmd)

                    ' The product was not found: the message is shown and the fields stay empty.
                    If row Is Nothing Then
                        MsgBox("При загрузке данных товара, произошла ошибка." & vbNewLine & vbNewLine & "Не удалось найти товар.", _
                               MsgBoxStyle.Critical + vbOKOnly, "Ошибка")
                        Exit Sub
                    End If

                    Me.tbArticle.Text = row("article")
                    ' Only comments is checked for DBNull. The other columns are assigned
                    ' directly.
                    If row("comments") IsNot DBNull.Value Then Me.tbComments.Text = row("comments")
                    Me.tbCount.Text = row("count")
                    Me.tbPrice.Text = StringToDouble(row("price")).ToString()
                    Me.tbProductName.Text = row("product_name")
                    ' The stored count also becomes the baseline for the stock change logged on
                    ' save.
                    Integer.TryParse(row("count"), Me._OpenCount)
                    ' Each report button is enabled only when at least one matching booking or
                    ' report row exists.
                    Me.btnBookings.Enabled = Not (row("totalBookings") Is DBNull.Value) AndAlso row("totalBookings") > 0
                    Me.btnReport.Enabled = Not (row("totalReports") Is DBNull.Value) AndAlso row("totalReports") > 0
                End Using
            End If
        Catch ex As Exception
            MsgBox("При загрузке данных товара, произошла ошибка." & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical + vbOKOnly, "Ошибка")
        End Try
    End Sub

End Class
End Namespace
