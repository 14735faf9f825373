Imports Xunit

Namespace MyShop
''' <summary>
''' Each test drives the cashier's windows from a new database, answering dialogs through Dialogs
''' and checking the grids, labels, tables and printed pages.
''' </summary>
Public Class CashierTests

    ''' <summary>
    ''' User 1 is the cashier: the first entry of the login list, whose last_date the login test
    ''' reads.
    ''' </summary>
    Private Function OpenSalesWindow() As frmMain
        __UserID = 1
        Dim frm As New frmMain
        frm.Show()
        Return frm
    End Function

    ''' <summary>
    ''' Opens the sales window over two products and chooses 2 of the first and 1 of the second.
    ''' </summary>
    Private Function ChooseTwoProducts() As frmMain
        ' Column 4 takes the quantity and column 6 puts the row in the sale list, giving sums of 2
        ' × 10 = 20 and 1 × 25 = 25, so 45 in all.
        AddProduct("A-1", "Ручка", 10, 7)
        AddProduct("B-2", "Тетрадь", 25, 3)
        Dim frm As frmMain = OpenSalesWindow()
        EnterQuantity(frm.dgvSearchResult, 4, 0, "2")
        ClickCell(frm.dgvSearchResult, 6, 0)
        EnterQuantity(frm.dgvSearchResult, 4, 1, "1")
        ClickCell(frm.dgvSearchResult, 6, 1)
        Return frm
    End Function

    ' Job 1: the user list, then a cashier's login opens the sales window and stores last_date.
    <Fact>
    Public Sub CashierLogsInToTheSalesWindow()
        NewDatabase()
        Using d As New Dialogs
            Dim frm As New frmWelcome
            frm.Show()
            ' The login list shows the users in id order, the cashier first.
            Assert.Equal({"Кассир", "Администратор"}, frm.ListBox1.Items.Cast(Of String))
            frm.ListBox1.SelectedIndex = 0
            frm.Button1.PerformClick()
            Assert.Empty(d.Messages)
            Assert.Contains(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is frmMain)
            Assert.False(__UserIsAdmin)
            ' The login must have written last_date, which then reads back as a Date.
            Assert.IsType(Of Date)(New LiteManager().ExecuteScalar("SELECT last_date FROM users WHERE id_users = 1"))
        End Using
    End Sub

    ' Without a choice the login warns; an administrator gets the catalogue; Esc closes it.
    <Fact>
    Public Sub LoginWarnsWithoutAUserAndOpensTheCatalogueForTheAdministrator()
        NewDatabase()
        Using d As New Dialogs
            Dim frm As New frmWelcome
            frm.Show()
            ' Pressing Button1 with nothing selected must only warn and open nothing.
            frm.Button1.PerformClick()
            Assert.StartsWith("Чтобы войти, нужно выбрать пользователя!", d.Messages.Single)
            frm.ListBox1.SelectedIndex = 1
            frm.Button1.PerformClick()
            Assert.True(__UserIsAdmin)
            Assert.Contains(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is frmProductsList)
            Dim again As New frmWelcome
            again.Show()
            ' OnKeyUp is Protected, so it is called through reflection. Escape closes the modeless
            ' window, which disposes it.
            GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(again, New Object() {New KeyEventArgs(Keys.Escape)})
            Assert.True(again.IsDisposed)
        End Using
    End Sub

    ' Job 2: the price list, the product count and today's line on opening.
    <Fact>
    Public Sub SalesWindowOpensWithThePriceList()
        NewDatabase()
        AddProduct("B-2", "Тетрадь", 25, 0)
        ' B-2 is added first but listed second: the first row is A-1, so the list is in article
        ' order.
        AddProduct("A-1", "Ручка", 10.5, 7)
        Using d As New Dialogs
            Dim frm As frmMain = OpenSalesWindow()
            Assert.Equal("Поиск товара для продажи (всего в базе товаров: 2)", frm.pnlSearchForm.Text)
            Assert.Equal("Список товаров (всего: 2)", frm.pnlSearchResult.Text)
            ' The count comes before the price, and 10.5 shows as "10.5".
            Assert.Equal({"A-1", "Ручка", "7", "10.5"}, {0, 1, 2, 3}.Select(Function(c) CStr(frm.dgvSearchResult.Rows(0).Cells(c).Value)))
            ' B-2 has no stock, so its row is drawn in silver.
            Assert.Equal(Color.Silver, frm.dgvSearchResult.Rows(1).DefaultCellStyle.ForeColor)
            Assert.Contains(Today.Year & " г.", frm.lblToday.Text)
            ' With no sales yet, every figure in today's line is 0.
            Assert.Equal("Сегодня Вы продали 0 найменований в количестве 0 ед. на общую сумму 0 руб.", frm.lblState.Text)
            Assert.Empty(d.Messages)
        End Using
    End Sub

    ' Job 3: search by a part of the article or the name.
    <Fact>
    Public Sub SearchFindsByArticleOrName()
        NewDatabase()
        AddProduct("A-1", "Ручка", 10, 7)
        AddProduct("B-2", "Тетрадь", 25, 3)
        Using d As New Dialogs
            Dim frm As frmMain = OpenSalesWindow()
            frm.tbSearchText.Text = "тетр"
            frm.btnSearch.PerformClick()
            Assert.Equal("Результаты поиска (найдено: 1)", frm.pnlSearchResult.Text)
            Assert.Equal("B-2", frm.dgvSearchResult.Rows(0).Cells(0).Value)
            ' "A-" matches part of the article, not of the name.
            frm.tbSearchText.Text = "A-"
            frm.btnSearch.PerformClick()
            Assert.Equal("A-1", frm.dgvSearchResult.Rows(0).Cells(0).Value)
        End Using
    End Sub

    ' Job 4: a product and its quantity go to the sale list with their sum; the total follows.
    <Fact>
    Public Sub ChosenProductsMakeTheSaleList()
        NewDatabase()
        Using d As New Dialogs
            Dim frm As frmMain = ChooseTwoProducts()
            Assert.Equal(2, frm.dgvSelected.Rows.Count)
            ' Column 6 of the sale list holds the row's sum: 2 × 10.
            Assert.Equal(20.0, CDbl(frm.dgvSelected.Rows(0).Cells(6).Value))
            ' The expected total uses the same format string as the form, so the group and decimal
            ' separators follow the current culture on both sides.
            Assert.Equal(String.Format("{0:##,###,##0.00}", 45) & " руб.", frm.lblTotalPrice.Text)
            ' Selling is enabled once the sale list has rows.
            Assert.True(frm.btnBookingNow.Enabled)
            Assert.Empty(d.Messages)
        End Using
    End Sub

    ' The quantity's editor takes digits only and suggests 1 to 20.
    <Fact>
    Public Sub QuantityEditorTakesDigitsAndSuggestsUpToTwenty()
        NewDatabase()
        AddProduct("A-1", "Ручка", 10, 7)
        Using d As New Dialogs
            Dim frm As frmMain = OpenSalesWindow()
            frm.dgvSearchResult.CurrentCell = frm.dgvSearchResult.Rows(0).Cells(4)
            ' Beginning the edit of column 4 is what creates the editing control checked below.
            frm.dgvSearchResult.BeginEdit(True)
            Dim box As MyShopComboControl = Assert.IsType(Of MyShopComboControl)(frm.dgvSearchResult.EditingControl)
            ' The suggestions are the integers 1 through 20.
            Assert.Equal(Enumerable.Range(1, 20), box.Items.Cast(Of Integer))
            ' OnKeyPress is Protected, so it is called through reflection. A Handled letter is
            ' swallowed, while the digit passes.
            Dim keyPress As Reflection.MethodInfo = GetType(MyShopComboControl).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim letter As New KeyPressEventArgs("a"c), digit As New KeyPressEventArgs("5"c)
            keyPress.Invoke(box, New Object() {letter})
            keyPress.Invoke(box, New Object() {digit})
            Assert.True(letter.Handled)
            Assert.False(digit.Handled)
        End Using
    End Sub

    ' The list holds a quantity to the stock, refuses a product out of stock, takes a product
    ' chosen again in its row, and its rows can be removed or all cancelled.
    <Fact>
    Public Sub SaleListKeepsToTheStock()
        NewDatabase()
        AddProduct("A-1", "Ручка", 10, 7)
        AddProduct("B-2", "Тетрадь", 25, 0)
        AddProduct("C-3", "Линейка", 5, 4)
        Using d As New Dialogs
            Dim frm As frmMain = OpenSalesWindow()
            ' Asking for 9 when 7 are in stock warns and cuts the sale row's quantity (column 5)
            ' to 7.
            EnterQuantity(frm.dgvSearchResult, 4, 0, "9")
            ClickCell(frm.dgvSearchResult, 6, 0)
            Assert.Equal("Обратите внимание, в наличии есть всего 7 ед. ""Ручка"" (арт. № A-1).", d.Messages.Last)
            Assert.Equal("7", CStr(frm.dgvSelected.Rows(0).Cells(5).Value))
            ' B-2 has a count of 0, so choosing it is refused and no row is added.
            ClickCell(frm.dgvSearchResult, 6, 1)
            Assert.Equal("К сожалению, указанный товар нельзя продать, т.к. его нет в наличии.", d.Messages.Last)
            EnterQuantity(frm.dgvSearchResult, 4, 2, "1")
            ClickCell(frm.dgvSearchResult, 6, 2)
            ' C-3 is chosen a second time with 3. Its row stays single, and its sum of 15 = 3 × 5
            ' shows the new quantity replaced the old one rather than adding to it (4 × 5 = 20).
            EnterQuantity(frm.dgvSearchResult, 4, 2, "3")
            ClickCell(frm.dgvSearchResult, 6, 2)
            Assert.Equal(2, frm.dgvSelected.Rows.Count)
            Assert.Equal(15.0, CDbl(frm.dgvSelected.Rows(1).Cells(6).Value))
            d.Answer(DialogResult.Yes)
            ' Column 7 removes the row once the Yes is given. C-3 then moves up and is numbered
            ' "1".
            ClickCell(frm.dgvSelected, 7, 0)
            Assert.Equal({"1", "C-3"}, {CStr(frm.dgvSelected.Rows(0).Cells(0).Value), CStr(frm.dgvSelected.Rows(0).Cells(1).Value)})
            ' Only C-3's 15 is left in the total.
            Assert.Equal(String.Format("{0:##,###,##0.00}", 15) & " руб.", frm.lblTotalPrice.Text)
            d.Answer(DialogResult.Yes)
            frm.btnCancel.PerformClick()
            Assert.Equal(0, frm.dgvSelected.Rows.Count)
            ' Cancelling the whole list empties it and disables selling again.
            Assert.False(frm.btnBookingNow.Enabled)
        End Using
    End Sub

    ' Job 5 and 6: the sale writes the receipt and lowers the stock; the receipt shows it and prints it.
    <Fact>
    Public Sub SaleWritesTheReceiptAndLowersTheStock()
        NewDatabase()
        NewTempFolder()
        Using d As New Dialogs
            Dim frm As frmMain = ChooseTwoProducts()
            ' The callback gets the receipt window that btnBookingNow opens. On a new database the
            ' first receipt is number 1, shown as "00001". Its Button1 writes myshop-1.html.
            d.Answer(Sub(receipt)
                         Dim order As frmOrderList = CType(receipt, frmOrderList)
                         Assert.Equal("Товарный чек № 00001", order.Text)
                         Assert.Equal("от " & Today.ToShortDateString & " г.", order.lblDate.Text)
                         Assert.Equal(2, order.dgvSelected.Rows.Count)
                         Assert.Equal("Сорок пять рублей 00 копеек", order.tbSum.Text)
                         order.Button1.PerformClick()
                         order.Close()
                     End Sub)
            frm.btnBookingNow.PerformClick()
            Assert.Empty(d.Messages)
            ' The first product's stock goes from 7 to 5 in the search list after 2 are sold.
            Assert.Equal("5", CStr(frm.dgvSearchResult.Rows(0).Cells(2).Value))
            Assert.Equal(0, frm.dgvSelected.Rows.Count)
            ' Two names, 2 + 1 = 3 units and 45 in all.
            Assert.Equal("Сегодня Вы продали 2 найменований в количестве 3 ед. на общую сумму 45 руб.", frm.lblState.Text)
            Using lm As New LiteManager
                ' Both stocks are lowered in the table: 7 - 2 = 5 and 3 - 1 = 2.
                Assert.Equal(5L, lm.ExecuteScalar("SELECT [count] FROM products WHERE article = 'A-1'"))
                Assert.Equal(2L, lm.ExecuteScalar("SELECT [count] FROM products WHERE article = 'B-2'"))
                Assert.Equal(2, lm.GetRecordCount("SELECT * FROM bookings_items WHERE id_bookings = 1"))
            End Using
            Dim page As String = ReadPrint("myshop-1.html")
            ' The page declares the windows-1251 character set.
            Assert.Contains("charset=windows-1251", page)
            Assert.Contains("Товарный чек № 00001 от " & Today.ToShortDateString, page)
            Assert.Contains("<td style='text-align:left'>Ручка</td>", page)
            Assert.Contains("Всего наименований товаров: 2", page)
            Assert.Contains("Сорок пять рублей 00 копеек", page)
            Assert.Contains("ИТОГО: " & 45.ToString("##,###,##0.00"), page)
        End Using
    End Sub

    ' A sale is refused, with nothing written, for a quantity of nothing or for more than the
    ' stock holds by now.
    <Fact>
    Public Sub SaleIsRefusedForNoQuantityOrALowerStock()
        NewDatabase()
        Dim id As Integer = AddProduct("A-1", "Ручка", 10, 7)
        Using d As New Dialogs
            Dim frm As frmMain = OpenSalesWindow()
            ' The product goes into the sale list with no quantity typed, so the sale below is
            ' refused.
            ClickCell(frm.dgvSearchResult, 6, 0)
            frm.btnBookingNow.PerformClick()
            Assert.StartsWith("Количество ед. товара ""Ручка (арт. № A-1)"" должно быть больше нуля.", d.Messages.Last)
            EnterQuantity(frm.dgvSearchResult, 4, 0, "5")
            ClickCell(frm.dgvSearchResult, 6, 0)
            ' Call is needed because a statement cannot begin with New. The stock drops to 2
            ' behind the form's back after 5 were chosen.
            Call New LiteManager().ExecuteNonQuery("UPDATE products SET [count] = 2 WHERE id_products = " & id)
            frm.btnBookingNow.PerformClick()
            ' At the sale, the stock is read again: the 2 found is warned about, and the row is
            ' cut to 2.
            Assert.Contains(d.Messages, Function(m) m.StartsWith("Внимание.  При пересчете, было обнаружено, что в наличии есть всего 2 ед."))
            Assert.Equal("2", CStr(frm.dgvSelected.Rows(0).Cells(5).Value))
            ' Neither refusal writes a receipt.
            Assert.Equal(0, New LiteManager().GetRecordCount("SELECT * FROM bookings"))
        End Using
    End Sub

    ' Job 7: the detailed report lists the receipts of the chosen days; «Детали» prints one.
    <Fact>
    Public Sub DetailedReportListsAndPrintsTheReceipts()
        NewDatabase()
        NewTempFolder()
        Dim id As Integer = AddProduct("A-1", "Ручка", 10, 7)
        ' Yesterday's sale falls outside the report's default days, while today's 3 × 10 = 30 is
        ' inside them.
        AddSale(id, 1, 10, Now.AddDays(-1))
        Dim receipt As Integer = AddSale(id, 3, 10, Now)
        ' A longer page left from an earlier print of the receipt is overwritten whole.
        IO.File.WriteAllText(IO.Path.Combine(__TempFolder, "myshop-ii-" & receipt & ".html"), New String("~"c, 100000))
        Using d As New Dialogs
            Dim frm As frmMain = OpenSalesWindow()
            d.Answer(Sub(f)
                         Dim report As frmReport = CType(f, frmReport)
                         Dim row As DataGridViewRow = Assert.Single(report.dgvReport.Rows.Cast(Of DataGridViewRow))
                         Assert.Equal({CStr(receipt), "1", "30"}, row.Cells.Cast(Of DataGridViewCell).Take(3).Select(Function(c) CStr(c.Value)))
                         ' Column 4 is «Детали», which writes this receipt's page.
                         ClickCell(report.dgvReport, 4, 0)
                         ' Moving the start back a day and pressing Button1 brings in yesterday's
                         ' receipt too.
                         report.DateStart.Value = report.DateStart.Value.AddDays(-1)
                         report.Button1.PerformClick()
                         Assert.Equal(2, report.dgvReport.Rows.Count)
                         report.Close()
                     End Sub)
            ' Button4 opens the detailed report, which the callback above handles.
            frm.Button4.PerformClick()
            Assert.Empty(d.Messages)
            Dim page As String = ReadPrint("myshop-ii-" & receipt & ".html")
            Assert.Contains("Товарный чек № " & receipt.ToString("d5"), page)
            Assert.Contains("Тридцать рублей 00 копеек", page)
            ' Any tail left from the 100000 tildes would contain "~~".
            Assert.DoesNotContain("~~", page)
        End Using
    End Sub

End Class
End Namespace
