' Runs a point-of-sale window over an OLE DB products database: the user loads products into
' dgvSearchResult, by a text search or as the full list, enters a quantity per row and picks rows
' into dgvSelected, the list being prepared for sale. Each pick and each quantity edit reads the
' product's stock from the products table again and caps the quantity at it. Row sums and the
' total follow through the grids' CellValueChanged handlers. Selling checks every selected row
' against the database, writes a bookings row, one bookings_items row per product and the lowered
' products.count, then shows the order and clears the list. Every add, removal and clear of
' dgvSelected rows is matched on aSelectedIndex so the two stay parallel.
Imports System.Data.OleDb

Namespace MyShop
Public Class frmMain
    ''' <summary>
    ''' Row indexes into dgvSearchResult, one per item added to dgvSelected and in the same order.
    ''' Entry i belongs to dgvSelected row i, and after a sale entry i is used to lower the stock
    ''' shown on that search row. The indexes point into the search grid as it is currently loaded:
    ''' loading the full list again points them at their products' new rows.
    ''' </summary>
    Dim aSelectedIndex As New ArrayList

    ''' <summary>
    ''' Builds today's date line and sets the column looks of dgvSelected. It then shows the number
    ''' of products in the database, opens the full list and loads today's statistics.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' All seven DayOfWeek values have a case below, so this initial value is always replaced.
        Dim sDayOfWeek As String = "хз"
        Select Case Today.DayOfWeek
            Case DayOfWeek.Friday : sDayOfWeek = "пятница"
            Case DayOfWeek.Monday : sDayOfWeek = "понедельник"
            Case DayOfWeek.Saturday : sDayOfWeek = "суббота"
            Case DayOfWeek.Sunday : sDayOfWeek = "воскресенье"
            Case DayOfWeek.Thursday : sDayOfWeek = "четверг"
            Case DayOfWeek.Tuesday : sDayOfWeek = "вторник"
            Case DayOfWeek.Wednesday : sDayOfWeek = "среда"
        End Select

        ' Indexed with Today.Month - 1 because Month runs 1 to 12 and the array starts at 0, so
        ' March (3) reads element 2.
        Dim sMonthName() As String = { _
           "января", _
           "февраля", _
           "марта", _
           "апреля", _
           "мая", _
           "июня", _
           "июля", _
           "августа", _
           "сентября", _
           "октября", _
           "ноября", _
           "декабря"}

        ' {1:d2} pads the day to two digits and {3:d4} pads the year to four, so the 5th prints as
        ' 05.
        lblToday.Text = String.Format("Сегодня {0}, {1:d2} {2} {3:d4} г.", _
                                      sDayOfWeek, _
                                      Today.Day, _
                                      sMonthName(Today.Month - 1), _
                                      Today.Year _
                                     )


        ' Column indexes in dgvSelected, as filled by dgvSearchResult_CellContentClick: 0
        ' position, 1 article, 2 name, 3 stock, 4 price, 5 quantity, 6 sum, 7 delete button.
        dgvSelected.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvSelected.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvSelected.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvSelected.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvSelected.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvSelected.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Quantity and sum are bold, using a font derived from dgvSearchResult's default cell font
        ' so both grids share one base typeface.
        dgvSelected.Columns(5).DefaultCellStyle.Font = New Font(dgvSearchResult.DefaultCellStyle.Font, FontStyle.Bold)
        dgvSelected.Columns(6).DefaultCellStyle.Font = New Font(dgvSearchResult.DefaultCellStyle.Font, FontStyle.Bold)
        ' Price and sum show digit groups and two decimals, so 1234567.5 displays as 1,234,567.50.
        ' The group and decimal marks follow the current culture.
        dgvSelected.Columns(4).DefaultCellStyle.Format = "##,###,##0.00"
        dgvSelected.Columns(6).DefaultCellStyle.Format = "##,###,##0.00"

        ' A failed count is ignored: the panel keeps its designer title and loading goes on.
        Try
            Using lm As New LiteManager
                ' The scalar returned by ExecuteScalar is formatted straight into the title
                ' through {0}.
                Dim command As New OleDbCommand("SELECT COUNT(*) FROM products")
                pnlSearchForm.Text = String.Format( _
                    "Поиск товара для продажи (всего в базе товаров: {0})", _
                    lm.ExecuteScalar(command) _
                )
            End Using
        Catch ex As Exception

        End Try

        ' Switching to the list tab raises TabControl1_SelectedIndexChanged, which fills
        ' dgvSearchResult through UpdatePriceList. If index 1 is already selected, no event fires
        ' and the grid is not loaded here.
        TabControl1.SelectedIndex = 1
        ' Fills lblState with this user's sales for today.
        UpdateTodayState()

    End Sub

    ''' <summary>
    ''' Runs a text search by moving to tab 0, whose SelectedIndexChanged handler calls
    ''' UpdateSearch.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Dim iState As Integer = TabControl1.SelectedIndex

        TabControl1.SelectedIndex = 0

        ' Setting the index that is already selected raises no SelectedIndexChanged. So when tab 0
        ' was already shown, the handler is called by hand, or a repeated search would do nothing.
        If TabControl1.SelectedIndex = iState Then
            TabControl1_SelectedIndexChanged(TabControl1, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Column 4 holds the quantity to sell. BeginEdit(True) enters edit mode with the cell's text
    ''' selected, so one click lets the user type over it.
    ''' </summary>
    Private Sub dgvSearchResult_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSearchResult.CellClick
        If e.ColumnIndex = 4 Then
            dgvSearchResult.BeginEdit(True)
        End If
    End Sub

    ''' <summary>
    ''' Keeps column 5, the sum, equal to quantity times price for the changed row of the search
    ''' grid.
    ''' </summary>
    Private Sub dgvSearchResult_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSearchResult.CellValueChanged

        ' The sum's own write (column 5) is not handled again: Mono's grid raises this event for
        ' every write, also of an equal value and while a row is added, and would loop.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex <> 5 Then
            Dim iCount As Integer = 0
            Integer.TryParse(dgvSearchResult.Rows(e.RowIndex).Cells(2).Value, iCount)

            ' An empty or unparsable quantity leaves iNeed at 0, so clearing the cell sets the sum
            ' to 0.
            Dim iNeed As Integer = 0
            Integer.TryParse(dgvSearchResult.Rows(e.RowIndex).Cells(4).Value, iNeed)

            Dim dPrice As Double = 0
            Double.TryParse(dgvSearchResult.Rows(e.RowIndex).Cells(3).Value, dPrice)

            ' Example: quantity 3 and price 12.5 give 37.5, shown as 37.50. This write raises the
            ' event again for column 5, which the guard above skips.
            dgvSearchResult.Rows(e.RowIndex).Cells(5).Value = iNeed * dPrice

        End If

    End Sub

    ''' <summary>
    ''' Handles the choose button in column 6. It reads the product's stock again, refuses the
    ''' product if none is left and caps the quantity at the stock. Then it either updates the
    ''' matching row in dgvSelected or appends a new one.
    ''' </summary>
    Private Sub dgvSearchResult_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSearchResult.CellContentClick

        If e.ColumnIndex = 6 AndAlso e.RowIndex >= 0 Then

            Dim bAlreadyInList As Boolean = False

            ' Rows are matched on article, column 1 of dgvSelected against column 0 of the search
            ' row. The first selected row with that article is updated and the loop ends, so a
            ' product is not listed twice.
            For i As Integer = 0 To dgvSelected.Rows.Count - 1
                If dgvSelected.Rows(i).Cells(1).Value = dgvSearchResult.Rows(e.RowIndex).Cells(0).Value Then
                    ' товар уже есть в списке... перепроверяем на наличие и цене

                    Using lm As New LiteManager

                        Dim iCount As Integer = 0
                        Dim iNeed As Integer = 0
                        Integer.TryParse(dgvSearchResult.Rows(e.RowIndex).Cells(4).Value, iNeed)

                        ' The stock is read from the database by the product id kept in the row's
                        ' Tag, not taken from the grid, since it may have changed after the list
                        ' was loaded.
                        Dim cmdCount As New OleDbCommand("SELECT [count] FROM products WHERE id_products = ?")
                        cmdCount.Parameters.Add("@id_products", OleDbType.Integer).Value = dgvSearchResult.Rows(e.RowIndex).Tag
                        ' If the query gives nothing parsable, iCount stays 0 and the product is
                        ' treated as out of stock.
                        Integer.TryParse(lm.ExecuteScalar(cmdCount), iCount)

                        ' The grid's stock is written only when it differs, so an equal value
                        ' raises no CellValueChanged.
                        If Not dgvSearchResult.Rows(e.RowIndex).Cells(2).Value = iCount Then
                            dgvSearchResult.Rows(e.RowIndex).Cells(2).Value = iCount
                        End If


                        ' With no stock the message is shown and the handler returns before
                        ' touching dgvSelected, so an existing entry keeps its old quantity and
                        ' sum.
                        If iCount <= 0 Then
                            MsgBox("К сожалению, указанный товар нельзя продать, т.к. его нет в наличии.", _
                                   MsgBoxStyle.Critical + MsgBoxStyle.OkOnly _
                                   )
                            Return
                        ElseIf iNeed > dgvSearchResult.Rows(e.RowIndex).Cells(2).Value Then
                            MsgBox( _
                                  String.Format( _
                                      "Обратите внимание, в наличии есть всего {0} ед. ""{1}"" (арт. № {2})." _
                                      , iCount, dgvSearchResult.Rows(e.RowIndex).Cells(1).Value, dgvSearchResult.Rows(e.RowIndex).Cells(0).Value _
                                     ) _
                                  , MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation _
                            )
                            ' Capping the quantity raises dgvSearchResult_CellValueChanged, which
                            ' recomputes column 5 before the copies below read it. For example,
                            ' quantity 5 with stock 3 becomes 3, and the sum becomes 3 times the
                            ' price.
                            dgvSearchResult.Rows(e.RowIndex).Cells(4).Value = dgvSearchResult.Rows(e.RowIndex).Cells(2).Value
                        End If
                    End Using
                    ' Writing the quantity raises dgvSelected_CellValueChanged for this row, which
                    ' checks the stock once more. Then the search row's sum is written into column
                    ' 6.
                    dgvSelected.Rows(i).Cells(5).Value = dgvSearchResult.Rows(e.RowIndex).Cells(4).Value
                    dgvSelected.Rows(i).Cells(6).Value = dgvSearchResult.Rows(e.RowIndex).Cells(5).Value
                    bAlreadyInList = True
                    Exit For
                End If
            Next

            ' A new entry goes through the same stock check as above, and a row is appended only
            ' when the check passes.
            If Not bAlreadyInList Then
                ' Товара нет в выбранном списке, добовляем
                Using lm As New LiteManager

                    Dim iCount As Integer = 0
                    Dim iNeed As Integer = 0
                    Integer.TryParse(dgvSearchResult.Rows(e.RowIndex).Cells(4).Value, iNeed)

                    Dim cmdCount As New OleDbCommand("SELECT [count] FROM products WHERE id_products = ?")
                    cmdCount.Parameters.Add("@id_products", OleDbType.Integer).Value = dgvSearchResult.Rows(e.RowIndex).Tag
                    Integer.TryParse(lm.ExecuteScalar(cmdCount), iCount)

                    If Not dgvSearchResult.Rows(e.RowIndex).Cells(2).Value = iCount Then
                        dgvSearchResult.Rows(e.RowIndex).Cells(2).Value = iCount
                    End If


                    If iCount <= 0 Then
                        MsgBox("К сожалению, указанный товар нельзя продать, т.к. его нет в наличии.", _
                               MsgBoxStyle.Critical + MsgBoxStyle.OkOnly _
                               )
                        Return
                    ElseIf iNeed > dgvSearchResult.Rows(e.RowIndex).Cells(2).Value Then
                        MsgBox( _
                               String.Format( _
                                   "Обратите внимание, в наличии есть всего {0} ед. ""{1}"" (арт. № {2})." _
                                   , iCount, dgvSearchResult.Rows(e.RowIndex).Cells(1).Value, dgvSearchResult.Rows(e.RowIndex).Cells(0).Value _
                                  ) _
                               , MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation _
                         )
                        ' As above, the capped quantity updates column 5 through the search grid's
                        ' CellValueChanged before the row is copied.
                        dgvSearchResult.Rows(e.RowIndex).Cells(4).Value = dgvSearchResult.Rows(e.RowIndex).Cells(2).Value
                    End If
                End Using

                ' Copies position, article, name, stock, price, quantity, sum and the delete
                ' button text. An empty or zero quantity is still added; btnBookingNow_Click
                ' refuses it at sale time. The position is provisional, since SetCellStyles
                ' renumbers every row.
                dgvSelected.Rows.Add( _
                    dgvSelected.Rows.Count + 1, _
                    dgvSearchResult.Rows(e.RowIndex).Cells(0).Value, _
                    dgvSearchResult.Rows(e.RowIndex).Cells(1).Value, _
                    dgvSearchResult.Rows(e.RowIndex).Cells(2).Value, _
                    dgvSearchResult.Rows(e.RowIndex).Cells(3).Value, _
                    dgvSearchResult.Rows(e.RowIndex).Cells(4).Value, _
                    dgvSearchResult.Rows(e.RowIndex).Cells(5).Value, _
                    "Удалить" _
                )
                ' Tag is set only after Add, and dgvSelected_CellValueChanged skips rows without a
                ' Tag, so the writes made during Add do not query the database.
                dgvSelected.Rows(dgvSelected.Rows.Count - 1).Tag = dgvSearchResult.Rows(e.RowIndex).Tag
                ' Appending the search row index here keeps entry i paired with dgvSelected row i.
                aSelectedIndex.Add(e.RowIndex)
                SetCellStyles()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter in the search box runs the same search as the button.
    ''' </summary>
    Private Sub tbSearchText_KeyUp(ByVal sender As Object, _
                                    ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSearchText.KeyUp
        If e.KeyCode = Keys.Enter Then
            btnSearch_Click(btnSearch, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Renumbers column 0 from 1 and alternates the backgrounds of quantity and sum. It runs after
    ''' every add and removal, so positions stay 1 to n without gaps.
    ''' </summary>
    Private Sub SetCellStyles()
        For i As Integer = 0 To dgvSelected.Rows.Count - 1

            dgvSelected.Rows(i).Cells(0).Value = i + 1
            ' Even positions get the lighter shades and odd positions the darker ones, so rows 1
            ' and 3 match and row 2 differs.
            If (i + 1) Mod 2 = 0 Then
                dgvSelected.Rows(i).Cells(5).Style.BackColor = Color.FromArgb(250, 230, 230)
                dgvSelected.Rows(i).Cells(6).Style.BackColor = Color.FromArgb(255, 255, 179)
            Else
                dgvSelected.Rows(i).Cells(5).Style.BackColor = Color.FromArgb(250, 220, 220)
                dgvSelected.Rows(i).Cells(6).Style.BackColor = Color.FromArgb(255, 255, 128)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Handles the delete button in column 7 after a yes/no confirmation.
    ''' </summary>
    Private Sub dgvSelected_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSelected.CellContentClick
        If e.ColumnIndex = 7 AndAlso e.RowIndex >= 0 Then
            If MsgBox( _
                    String.Format("Удалить ""{0} (арт. № {1})"" из списка товаров подготовленных к продаже?", _
                                  dgvSelected.Rows(e.RowIndex).Cells(2).Value, _
                                  dgvSelected.Rows(e.RowIndex).Cells(1).Value), _
                    MsgBoxStyle.YesNo + MsgBoxStyle.Question, _
                    "Удаление" _
                  ) = MsgBoxResult.No Then Return

            ' Removing the row raises dgvSelected_RowsRemoved, which renumbers the rows, re-totals
            ' them and updates the buttons.
            dgvSelected.Rows.Remove(dgvSelected.Rows(e.RowIndex))

            ' The entry at the same position is dropped so later entries stay paired with their
            ' rows. The check keeps RemoveAt from throwing when the list is shorter than the grid.
            If e.RowIndex <= aSelectedIndex.Count - 1 Then
                aSelectedIndex.RemoveAt(e.RowIndex)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Runs when a cell of the selected list changes. It checks the stock in the database, caps the
    ''' quantity, sets the row sum to quantity times price and then re-totals.
    ''' </summary>
    Private Sub dgvSelected_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSelected.CellValueChanged

        ' As above, the sum's own write (column 6) and the writes while a row is added, before it
        ' has its product id in Tag, are not handled again.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex <> 6 AndAlso dgvSelected.Rows(e.RowIndex).Tag IsNot Nothing Then
            Dim iCount As Integer = 0
            Integer.TryParse(dgvSelected.Rows(e.RowIndex).Cells(3).Value, iCount)

            Dim iNeed As Integer = 0
            Integer.TryParse(dgvSelected.Rows(e.RowIndex).Cells(5).Value, iNeed)
            ' перепроверка количества
            Using lm As New LiteManager
                Dim iRealCount As Integer = 0
                Dim cmdCount As New OleDbCommand("SELECT [count] FROM products WHERE id_products = ?")
                cmdCount.Parameters.Add("@id_products", OleDbType.Integer).Value = dgvSelected.Rows(e.RowIndex).Tag
                Integer.TryParse(lm.ExecuteScalar(cmdCount), iRealCount)

                ' Writing column 3 or 5 here raises this event again for the same row, so a nested
                ' call repeats the check with the value just written.
                If Not dgvSelected.Rows(e.RowIndex).Cells(3).Value = iRealCount Then
                    dgvSelected.Rows(e.RowIndex).Cells(3).Value = iRealCount
                End If

                If iRealCount <= 0 Then
                    MsgBox("К сожалению, указанный товар нельзя продать, т.к. его нет в наличии.", _
                           MsgBoxStyle.Critical + MsgBoxStyle.OkOnly _
                           )
                    ' With no stock, Return leaves the whole handler: the row's sum is left as it
                    ' is and Summ is skipped.
                    Return
                ElseIf iNeed > iRealCount Then
                    MsgBox( _
                           String.Format( _
                               "Обратите внимание, в наличии есть всего {0} ед. ""{1}"" (арт. № {2})." _
                               , iRealCount, dgvSelected.Rows(e.RowIndex).Cells(2).Value, dgvSelected.Rows(e.RowIndex).Cells(1).Value _
                              ) _
                           , MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation _
                     )
                    ' Example: quantity 8 with 5 in stock sets the quantity to 5.
                    dgvSelected.Rows(e.RowIndex).Cells(5).Value = dgvSelected.Rows(e.RowIndex).Cells(3).Value
                End If
            End Using
            ' перепроверка количества


            Dim dPrice As Double = 0
            ' The price comes from column 4, copied from the search grid when the product was
            ' picked.
            Double.TryParse(dgvSelected.Rows(e.RowIndex).Cells(4).Value, dPrice)

            dgvSelected.Rows(e.RowIndex).Cells(6).Value = iNeed * dPrice

        End If

        ' Summ also runs for writes the guard skips, so the total follows a change to any column.
        Summ()

    End Sub

    ''' <summary>
    ''' Adds column 6 of every selected row into the total label and shows the row count in the
    ''' order panel's title. For example, sums of 37.5 and 100 give 137.50.
    ''' </summary>
    Private Sub Summ()
        Dim dTotalSumm As Double = 0
        For i As Integer = 0 To dgvSelected.Rows.Count - 1
            dTotalSumm += dgvSelected.Rows(i).Cells(6).Value
        Next
        lblTotalPrice.Text = String.Format("{0:##,###,##0.00}", dTotalSumm) & " руб."
        pnlOrder.Text = String.Format("Готово к продаже (всего: {0})", dgvSelected.Rows.Count)
    End Sub

    ''' <summary>
    ''' Re-totals, and enables selling and cancelling only while the list has rows.
    ''' </summary>
    Private Sub dgvSelected_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dgvSelected.RowsAdded
        Summ()
        btnBookingNow.Enabled = dgvSelected.Rows.Count > 0
        btnCancel.Enabled = dgvSelected.Rows.Count > 0
    End Sub

    ''' <summary>
    ''' Rows are renumbered before totalling so positions have no gaps. With the last row gone, both
    ''' buttons are disabled.
    ''' </summary>
    Private Sub dgvSelected_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dgvSelected.RowsRemoved
        SetCellStyles()
        Summ()
        btnBookingNow.Enabled = dgvSelected.Rows.Count > 0
        btnCancel.Enabled = dgvSelected.Rows.Count > 0
    End Sub

    ''' <summary>
    ''' Empties the list after confirmation, clearing aSelectedIndex with it so the two stay
    ''' parallel.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If MsgBox("Вы действительно хотите отменить продажу и очистить список товаров подготовленных к продаже?", _
                    MsgBoxStyle.YesNo + MsgBoxStyle.Question, _
                    "Отмена продажи" _
                  ) = MsgBoxResult.No Then Return
        dgvSelected.Rows.Clear()
        aSelectedIndex.Clear()
    End Sub

    ''' <summary>
    ''' Sells the selected list in three phases over one LiteManager: check every row against the
    ''' database, write the booking and its items, then lower the stock. Afterwards it shows the
    ''' order, corrects the stock shown in the search grid and refreshes today's statistics.
    ''' </summary>
    Private Sub btnBookingNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBookingNow.Click

        Try

            Dim iIDBookings As Integer = 0

            Me.Cursor = Cursors.WaitCursor


            Using lm As New LiteManager

                '
                ' проверяем наличие товара
                '
                Dim command As New OleDbCommand("SELECT * FROM products WHERE id_products = ?")
                ' One parameter object is reused for every row, and only its Value changes per
                ' iteration.
                Dim p_id_products As New OleDbParameter("@id_products", OleDbType.Integer)
                command.Parameters.Add(p_id_products)

                For i As Integer = 0 To dgvSelected.Rows.Count - 1

                    p_id_products.Value = dgvSelected.Rows(i).Tag
                    ' The whole product row is read so the messages can show the product's name
                    ' and article along with its stock.
                    Dim row As DataRow = lm.GetRow(command)

                    Dim iCurrentCount As Integer = 0
                    Integer.TryParse(dgvSelected.Rows(i).Cells(5).Value, iCurrentCount)

                    ' A zero, negative or unparsable quantity stops the sale before anything is
                    ' written.
                    If iCurrentCount <= 0 Then
                        MsgBox(String.Format("Количество ед. товара ""{0}"" должно быть больше нуля." & vbCrLf & _
                                             "Если Вы не хотите продовать этот товар, то удалите его из списка." & vbCrLf & _
                                             "Чтобы удалить товар из списка используйте кнопку ""Удалить"".", _
                                             row("product_name") & " (арт. № " & row("article") & ")"), _
                               MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, _
                               "Неверное указано количество")

                        Me.Cursor = Cursors.Default

                        Return
                    End If

                    ' Stock below the wanted quantity also stops the sale before any write; for
                    ' example, 2 in stock and 3 wanted stops here.
                    If row("count") < iCurrentCount Then
                        MsgBox(String.Format("Внимание. " & _
                                             " При пересчете, было обнаружено, что в наличии есть " & _
                                             "всего {0} ед. товара ""{1}"". " & _
                                             "Вы хотите продать {2} ед. товара. " & _
                                             "К сожалению это невозможно." & vbCrLf & vbCrLf & _
                                             "Измените количество продаваемых товаров, " & _
                                             "либо выберите другие наименования, чтобы завершить операцию.", _
                                             row("count"), _
                                             row("product_name") & " (арт. № " & row("article") & ")", _
                                             dgvSelected.Rows(i).Cells(5).Value _
                                             ), _
                               MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, _
                               "Недостаточно товаров в наличии"
                               )
                        ' The shown stock is set to the database value so the user can lower the
                        ' quantity to match it.
                        dgvSelected.Rows(i).Cells(3).Value = row("count")
                        Me.Cursor = Cursors.Default

                        Return
                    End If

                Next
                '
                ' проверяем наличие товара
                '

                '
                ' оформляем заказ
                '

                ' создаем заказ 
                command = New OleDbCommand("INSERT INTO bookings (id_users, comments, date_created) VALUES (?, ?, ?)")
                ' The comment is empty and the full current date and time are stored; the query
                ' below finds the booking again by these same values.
                command.Parameters.Add("@id_users", OleDbType.Integer).Value = __UserID
                command.Parameters.Add("@comments", OleDbType.VarWChar).Value = ""
                command.Parameters.Add("@date_created", OleDbType.Date).Value = Now

                lm.ExecuteNonQuery(command)

                ' Only the command text changes. The three parameters stay attached with the
                ' values just inserted, so this finds the new booking by user, comment and
                ' creation time, taking the highest id if several match.
                command.CommandText = _
                "SELECT TOP 1 id_bookings FROM bookings WHERE " & _
                "id_users = ? AND comments = ? AND date_created = ? " & _
                "ORDER BY id_bookings DESC"

                ' If nothing parsable is read, iIDBookings stays 0 and the items below are written
                ' with booking id 0.
                Integer.TryParse(lm.ExecuteScalar(command), iIDBookings)

                ' OLE DB placeholders are positional, so parameters are added in the order of the
                ' ? marks: booking, product, count, price.
                command = New OleDbCommand("INSERT INTO bookings_items (id_bookings, id_products, [count], price) VALUES (?, ?, ?, ?)")
                ' This parameter's type is inferred from the Integer value given. The other three
                ' are typed explicitly and filled for each row.
                Dim p_id_bookings As New OleDbParameter("@id_bookings", iIDBookings)
                p_id_products = New OleDbParameter("@id_products", OleDbType.Integer)
                Dim p_count As New OleDbParameter("@count", OleDbType.Integer)
                Dim p_price As New OleDbParameter("@price", OleDbType.Currency)
                command.Parameters.Add(p_id_bookings)
                command.Parameters.Add(p_id_products)
                command.Parameters.Add(p_count)
                command.Parameters.Add(p_price)

                For i As Integer = 0 To dgvSelected.Rows.Count - 1
                    p_id_products.Value = dgvSelected.Rows(i).Tag
                    p_count.Value = dgvSelected.Rows(i).Cells(5).Value
                    ' The stored price is the one in column 4 of the list, that is, the price
                    ' shown when the product was picked.
                    p_price.Value = dgvSelected.Rows(i).Cells(4).Value

                    lm.ExecuteNonQuery(command)
                Next

                ' The subtraction happens inside the database, on the value stored at that moment;
                ' for example, stock 10 with 3 sold leaves 7. Count is added before id to match
                ' the order of the ? marks.
                command = New OleDbCommand("UPDATE products SET [count] = [count] - ? WHERE id_products = ?")
                p_id_products = New OleDbParameter("@id_products", OleDbType.Integer)
                p_count = New OleDbParameter("@count", OleDbType.Integer)
                command.Parameters.Add(p_count)
                command.Parameters.Add(p_id_products)

                For i As Integer = 0 To dgvSelected.Rows.Count - 1
                    p_count.Value = dgvSelected.Rows(i).Cells(5).Value
                    p_id_products.Value = dgvSelected.Rows(i).Tag

                    lm.ExecuteNonQuery(command)
                Next

            End Using

            Me.Cursor = Cursors.Default

            ' The order form receives the new booking id through Tag and is shown modally, then
            ' disposed once it closes.
            Dim newFrmOrderList As New frmOrderList
            newFrmOrderList.Tag = iIDBookings
            newFrmOrderList.Owner = Me
            newFrmOrderList.ShowDialog()
            newFrmOrderList.Dispose()

            ' On the search tab the results are cleared rather than corrected.
            If TabControl1.SelectedIndex = 0 Then
                dgvSearchResult.Rows.Clear()
                pnlSearchResult.Text = "Результаты поиска"
            Else
                ' Any error while correcting the shown stock is swallowed by this inner Try, so
                ' the sale still finishes by clearing the list and updating the statistics.
                Try
                    If Not aSelectedIndex Is Nothing Then
                        If aSelectedIndex.Count > 0 Then
                            ' On the list tab, each sold quantity is subtracted from the stock
                            ' shown in the search row paired with it, and that row's quantity cell
                            ' is emptied. This reads dgvSelected, so it has to run before the list
                            ' is cleared below.
                            For i As Integer = 0 To aSelectedIndex.Count - 1
                                With dgvSearchResult.Rows(aSelectedIndex.Item(i)).Cells(2)
                                    .Value = .Value - dgvSelected.Rows(i).Cells(5).Value
                                End With
                                dgvSearchResult.Rows(aSelectedIndex.Item(i)).Cells(4).Value = ""
                            Next
                        End If
                    End If
                Catch ex As Exception

                End Try
            End If

            ' Clears the list and its index pairs together.
            dgvSelected.Rows.Clear()
            aSelectedIndex.Clear()

            ' Today's statistics now include this sale.
            UpdateTodayState()

        Catch ex As Exception
            ' Any failure while checking or writing ends here. The list is kept, so the user can
            ' change it or try again.
            Me.Cursor = Cursors.Default
            MsgBox("Ошибка. Не удалось завершить продажу." & vbCrLf & _
                    vbCrLf & _
                    ex.Message, MsgBoxStyle.Critical, "Ошибка")
        End Try

    End Sub

    ''' <summary>
    ''' Tab 0 shows search results and tab 1 the full list; both load into dgvSearchResult.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 0 Then
            UpdateSearch()
        ElseIf TabControl1.SelectedIndex = 1 Then
            UpdatePriceList()
        End If
    End Sub

    ''' <summary>
    ''' Loads the products whose article or name contains the search text into dgvSearchResult,
    ''' showing a progress bar while the rows are added.
    ''' </summary>
    Private Sub UpdateSearch()

        ' Inputs and tabs are disabled during the load. They are enabled again after the Try, so
        ' an error does not leave them off.
        tbSearchText.Enabled = False
        btnSearch.Enabled = False
        pnlSearchResult.Text = "Идет поиск..."
        lblPleaseWait.Text = "Идет поиск..." & vbCrLf & "Пожалуйста, подождите..."
        TabControl1.Enabled = False

        Try
            Using lm As New LiteManager()
                Dim command As New OleDbCommand( _
                    "SELECT id_products, article, product_name, count, price " & _
                    "FROM products " & _
                    "WHERE article LIKE ? OR product_name LIKE ? " & _
                    "ORDER BY article ASC, product_name ASC" _
                )
                ' The text is wrapped in % on both sides, so 12 matches an article such as A123.
                ' Each ? takes its own positional value, so the same pattern is added twice.
                command.Parameters.Add("@search", OleDbType.VarChar).Value = String.Format("%{0}%", tbSearchText.Text)
                command.Parameters.Add("@search2", OleDbType.VarChar).Value = String.Format("%{0}%", tbSearchText.Text)
                Dim tbl As DataTable
                ' The whole result is read before the grid is cleared, so a failed query leaves
                ' the old rows in place.
                tbl = lm.GetTable(command)

                dgvSearchResult.Rows.Clear()
                tlpProgress.Visible = True
                ' The grid is hidden and the progress panel shown while rows are added.
                dgvSearchResult.Visible = False

                dgvSearchResult.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvSearchResult.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvSearchResult.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvSearchResult.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvSearchResult.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvSearchResult.Columns(4).DefaultCellStyle.Font = New Font(dgvSearchResult.DefaultCellStyle.Font, FontStyle.Bold)
                dgvSearchResult.Columns(3).DefaultCellStyle.Format = "##,###,##0.00"
                dgvSearchResult.Columns(5).DefaultCellStyle.Format = "##,###,##0.00"

                ' DoEvents lets the form repaint the progress panel before the loop starts.
                Application.DoEvents()
                ProgressBar1.Value = 0
                ProgressBar1.Maximum = tbl.Rows.Count

                Dim iCountOfIteration As Integer = 0
                Dim iCounter As Integer = 0

                ' Sets how often the bar refreshes: every 10% of rows for 1001 to 4999 rows (2000
                ' rows refresh every 200) and every 20% above 5000 (6000 rows every 1200). For
                ' 1000 or fewer rows, and for exactly 5000, it stays 0 and the bar refreshes on
                ' every row.
                If ProgressBar1.Maximum > 1000 AndAlso ProgressBar1.Maximum < 5000 Then
                    iCountOfIteration = ProgressBar1.Maximum * 10 / 100
                ElseIf ProgressBar1.Maximum > 5000 Then
                    iCountOfIteration = ProgressBar1.Maximum * 20 / 100
                End If

                Dim rowParity As Integer = 0
                For Each row As DataRow In tbl.Rows
                    ' Adds article, name, stock, price, an empty quantity, a sum of "0" and the
                    ' choose button. The product id is kept in Tag, not in a column.
                    dgvSearchResult.Rows.Add( _
                        row("article"), _
                        row("product_name"), _
                        row("count"), _
                        row("price"), _
                        "", _
                        "0", _
                        "Выбрать" _
                    )

                    dgvSearchResult.Rows(dgvSearchResult.Rows.Count - 1).Tag = row("id_products")

                    ' rowParity toggles between 0 and 1 to alternate the quantity cell colour.
                    If rowParity = 1 Then
                        dgvSearchResult.Rows(dgvSearchResult.Rows.Count - 1).Cells(4).Style.BackColor = Color.FromArgb(250, 230, 230)
                    Else
                        dgvSearchResult.Rows(dgvSearchResult.Rows.Count - 1).Cells(4).Style.BackColor = Color.FromArgb(250, 220, 220)
                    End If

                    ' Out-of-stock products stay in the list but are shown in grey.
                    If row("count") <= 0 Then
                        dgvSearchResult.Rows(dgvSearchResult.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Silver
                    End If

                    iCounter += 1

                    ' OrElse keeps Mod from running with a zero divisor.
                    If iCountOfIteration <= 0 OrElse iCounter Mod iCountOfIteration = 0 Then
                        ProgressBar1.Value = iCounter
                        Application.DoEvents()
                    End If

                    rowParity += 1
                    If rowParity > 1 Then rowParity = 0

                Next

                ' The bar is set to the final count because the last rows may fall between refresh
                ' points.
                ProgressBar1.Value = iCounter
                Application.DoEvents()

                tlpProgress.Visible = False
                dgvSearchResult.Visible = True

                pnlSearchResult.Text = String.Format("Результаты поиска (найдено: {0})", tbl.Rows.Count)

            End Using
        Catch ex As Exception
            MsgBox("Ошибка. Неудалось произвести поиск." & vbCrLf & _
                    vbCrLf & _
                    ex.Message, MsgBoxStyle.Critical)
            ' On error the grid keeps whatever rows it had, and the title reports zero found.
            pnlSearchResult.Text = String.Format("Результаты поиска (найдено: {0})", 0)
        End Try

        tbSearchText.Enabled = True
        btnSearch.Enabled = True
        TabControl1.Enabled = True
    End Sub

    ''' <summary>
    ''' Loads every product into dgvSearchResult the same way UpdateSearch does, and also points
    ''' aSelectedIndex at the reloaded rows.
    ''' </summary>
    Private Sub UpdatePriceList()

        tbSearchText.Enabled = False
        btnSearch.Enabled = False
        pnlSearchResult.Text = "Идет загрузка..."
        lblPleaseWait.Text = "Идет загрузка..." & vbCrLf & "Пожалуйста, подождите..."
        TabControl1.Enabled = False

        Try
            Using lm As New LiteManager()
                Dim command As New OleDbCommand( _
                    "SELECT id_products, article, product_name, count, price " & _
                    "FROM products " & _
                    "ORDER BY article ASC, product_name ASC" _
                )
                Dim tbl As DataTable
                tbl = lm.GetTable(command)

                dgvSearchResult.Rows.Clear()
                tlpProgress.Visible = True
                dgvSearchResult.Visible = False

                dgvSearchResult.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvSearchResult.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvSearchResult.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvSearchResult.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvSearchResult.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvSearchResult.Columns(4).DefaultCellStyle.Font = New Font(dgvSearchResult.DefaultCellStyle.Font, FontStyle.Bold)
                dgvSearchResult.Columns(3).DefaultCellStyle.Format = "##,###,##0.00"
                dgvSearchResult.Columns(5).DefaultCellStyle.Format = "##,###,##0.00"

                Application.DoEvents()
                ProgressBar1.Value = 0
                ProgressBar1.Maximum = tbl.Rows.Count

                Dim iCountOfIteration As Integer = 0
                Dim iCounter As Integer = 0

                If ProgressBar1.Maximum > 1000 AndAlso ProgressBar1.Maximum < 5000 Then
                    iCountOfIteration = ProgressBar1.Maximum * 10 / 100
                ElseIf ProgressBar1.Maximum > 5000 Then
                    iCountOfIteration = ProgressBar1.Maximum * 20 / 100
                End If

                Dim rowParity As Integer = 0
                For Each row As DataRow In tbl.Rows
                    dgvSearchResult.Rows.Add( _
                        row("article"), _
                        row("product_name"), _
                        row("count"), _
                        row("price"), _
                        "", _
                        "0", _
                        "Выбрать" _
                    )

                    dgvSearchResult.Rows(dgvSearchResult.Rows.Count - 1).Tag = row("id_products")
                    For i As Integer = 0 To dgvSelected.Rows.Count - 1
                        ' Each selected product's entry is pointed at the new row with the same
                        ' id; a product picked at row 7 that now loads at row 12 gets entry 12.
                        ' Every loaded row is compared with every selected row.
                        If dgvSelected.Rows(i).Tag = row("id_products") Then aSelectedIndex(i) = dgvSearchResult.Rows.Count - 1
                    Next

                    If rowParity = 1 Then
                        dgvSearchResult.Rows(dgvSearchResult.Rows.Count - 1).Cells(4).Style.BackColor = Color.FromArgb(250, 230, 230)
                    Else
                        dgvSearchResult.Rows(dgvSearchResult.Rows.Count - 1).Cells(4).Style.BackColor = Color.FromArgb(250, 220, 220)
                    End If

                    If row("count") <= 0 Then
                        dgvSearchResult.Rows(dgvSearchResult.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Silver
                    End If

                    iCounter += 1

                    If iCountOfIteration <= 0 OrElse iCounter Mod iCountOfIteration = 0 Then
                        ProgressBar1.Value = iCounter
                        Application.DoEvents()
                    End If

                    rowParity += 1
                    If rowParity > 1 Then rowParity = 0

                Next

                ProgressBar1.Value = iCounter
                Application.DoEvents()

                tlpProgress.Visible = False
                dgvSearchResult.Visible = True

                pnlSearchResult.Text = String.Format("Список товаров (всего: {0})", tbl.Rows.Count)

            End Using
        Catch ex As Exception
            MsgBox("Ошибка. Не удалось произвести загрузку списка товаров." & vbCrLf & _
                    vbCrLf & _
                    ex.Message, MsgBoxStyle.Critical)
            pnlSearchResult.Text = String.Format("Список товаров (найдено: {0})", 0)
        End Try

        tbSearchText.Enabled = True
        btnSearch.Enabled = True
        TabControl1.Enabled = True

    End Sub

    ''' <summary>
    ''' Shows this user's sales for today as a count of item rows, units sold and money taken,
    ''' summed over bookings_items joined to their bookings.
    ''' </summary>
    Private Sub UpdateTodayState()

        Try
            Using lm As New LiteManager()
                ' COUNT(*) counts item rows, so one product sold in two sales counts twice.
                ' SUM(price * [count]) uses the price stored with each item.
                Dim command As New OleDbCommand( _
                    "SELECT SUM(price * [count]) AS s, " & _
                    "SUM([count]) AS v, " & _
                    "COUNT(*) AS n " & _
                    "FROM bookings_items " & _
                    "INNER JOIN bookings ON bookings.id_bookings = bookings_items.id_bookings " & _
                    "WHERE id_users = ? AND DateDiff('y', date_created, ?) = 0" _
                )

                ' The two ? marks are filled by position: the user id first, then the current time
                ' that DateDiff compares with date_created.
                command.Parameters.Add("@id_users", OleDbType.Integer).Value = __UserID
                command.Parameters.Add("@date_created", OleDbType.Date).Value = Now

                Dim row As DataRow = lm.GetRow(command)

                If row Is Nothing Then
                    lblState.Text = _
                                   String.Format( _
                                        "Сегодня Вы продали {0} найменований" & _
                                        " в количестве {1} ед." & _
                                        " на общую сумму {2} руб.", 0, 0, 0)
                Else
                    ' With no sales today the sums come back as DBNull and are shown as 0.
                    lblState.Text = _
                        String.Format( _
                            "Сегодня Вы продали {0} найменований" & _
                            " в количестве {1} ед." & _
                            " на общую сумму {2} руб.", _
                            If(row("n") Is DBNull.Value, 0, row("n")), _
                            If(row("v") Is DBNull.Value, 0, row("v")), _
                            If(row("s") Is DBNull.Value, 0, row("s")))
                End If

            End Using
        Catch ex As Exception
            ' On failure lblState keeps its previous text.
            MsgBox("Ошибка. Не удалось обновить статистику.", MsgBoxStyle.Exclamation, "Ошибка")
        End Try

    End Sub

    ''' <summary>
    ''' Opens the report form modally with this form as owner and disposes it once it closes.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            Dim frm As New frmReport()
            frm.Owner = Me
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            MsgBox("Ошибка. Не удалось сформировать отчет." & vbCrLf & _
                   vbCrLf & _
                   ex.Message, MsgBoxStyle.Critical, "Ошибка"
                   )
        End Try
    End Sub

End Class
End Namespace
