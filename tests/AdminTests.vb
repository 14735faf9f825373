Imports Xunit

Namespace MyShop
''' <summary>
''' Each test starts from NewDatabase, drives the administrator's windows through their controls and
''' then checks both the forms and the tables. Replies to dialogs are set with d.Answer before the
''' click that opens them, and d.Messages collects the texts of the messages shown.
''' </summary>
Public Class AdminTests

    ''' <summary>
    ''' The user id is set before the form is created, so the catalogue opens as user 2. The form is
    ''' shown modelessly, which leaves the test free to click its controls.
    ''' </summary>
    Private Function OpenCatalogue() As frmProductsList
        __UserID = 2
        Dim frm As New frmProductsList
        frm.Show()
        Return frm
    End Function

    ''' <summary>
    ''' Turns a row into its cell texts in column order, so a whole row can be compared with an
    ''' array. Take(n) drops the trailing button columns where only the data matters.
    ''' </summary>
    Private Function Cells(ByVal row As DataGridViewRow) As IEnumerable(Of String)
        Return row.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value))
    End Function

    ' Job 8: the catalogue, its count and last update; search and show all.
    <Fact>
    Public Sub CatalogueListsAndSearchesProducts()
        NewDatabase()
        AddProduct("A-1", "Ручка", 10, 7)
        ' This product has no stock but is still counted and listed: the total is 2 and show-all
        ' gives two rows.
        AddProduct("B-2", "Тетрадь", 25, 0)
        Using d As New Dialogs
            Dim frm As frmProductsList = OpenCatalogue()
            Assert.Equal("2", frm.lblTotalCount.Text)
            Assert.NotEqual("<нет данных>", frm.lblLastUpdate.Text)
            ' AddProduct takes the price before the count, but the row shows the count first:
            ' ("A-1", "Ручка", 10, 7) lists as "7", "10". Columns 4 and 5 hold the edit and delete
            ' buttons.
            Assert.Equal({"A-1", "Ручка", "7", "10", "Редактировать", "Удалить"}, Cells(frm.dgvSearchResult.Rows(0)))
            ' The lower-case Cyrillic "тетр" finds "Тетрадь" only because the registered like()
            ' ignores the case of every letter.
            frm.tbSearch.Text = "тетр"
            frm.btnSearch.PerformClick()
            Assert.Equal("B-2", Assert.Single(frm.dgvSearchResult.Rows.Cast(Of DataGridViewRow)).Cells(0).Value)
            frm.btnShowAll.PerformClick()
            Assert.Equal(2, frm.dgvSearchResult.Rows.Count)
            Assert.Empty(d.Messages)
        End Using
    End Sub

    ' Job 9: a new product is checked, written with its starting stock as an incoming movement
    ' and appended to the list.
    <Fact>
    Public Sub NewProductIsCheckedSavedAndListed()
        NewDatabase()
        Using d As New Dialogs
            Dim frm As frmProductsList = OpenCatalogue()
            ' The callback gets the edit window that the btnAdd click below opens. It first saves
            ' without a name, which must be refused while the window stays open, and then
            ' completes the fields and saves again.
            d.Answer(Sub(f)
                         Dim edit As frmProductEdit = CType(f, frmProductEdit)
                         edit.tbArticle.Text = "C-3"
                         ' The price is typed with a decimal comma and comes back in the list as
                         ' "12.5".
                         edit.tbPrice.Text = "12,50"
                         edit.btnSave.PerformClick()
                         Assert.Equal(Color.Red, edit.tbProductName.BackColor)
                         Assert.Equal("Необходимо указать наименование!", d.Messages.Last)
                         edit.tbProductName.Text = "Линейка"
                         ' A starting stock of 5 must produce one incoming movement: type 1, count
                         ' 5.
                         edit.tbCount.Text = "5"
                         edit.btnSave.PerformClick()
                     End Sub)
            frm.btnAdd.PerformClick()
            Assert.Equal("Данные успешно сохранены!", d.Messages.Last)
            Dim row As DataGridViewRow = Assert.Single(frm.dgvSearchResult.Rows.Cast(Of DataGridViewRow))
            ' Only the first four columns are compared; the rest are buttons.
            Assert.Equal({"C-3", "Линейка", "5", "12.5"}, Cells(row).Take(4))
            Assert.Equal("1", frm.lblTotalCount.Text)
            Dim movement As DataRow = New LiteManager().GetRow("SELECT * FROM reports")
            ' The row's Tag holds the new product's id. CLng is used because the integer columns
            ' come back as Long, which is why 1L and 5L are written.
            Assert.Equal({CLng(row.Tag), 1L, 5L}, {movement("id_products"), movement("type"), movement("count")})
        End Using
    End Sub

    ' A product without stock logs no movement, and its new row keeps its id for editing.
    <Fact>
    Public Sub NewProductWithoutStockKeepsItsIdInTheList()
        NewDatabase()
        Using d As New Dialogs
            Dim frm As frmProductsList = OpenCatalogue()
            d.Answer(Sub(f)
                         Dim edit As frmProductEdit = CType(f, frmProductEdit)
                         edit.tbArticle.Text = "C-3"
                         edit.tbProductName.Text = "Линейка"
                         ' No count is typed, so the product starts with no stock.
                         edit.tbPrice.Text = "5"
                         edit.btnSave.PerformClick()
                     End Sub)
            frm.btnAdd.PerformClick()
            ' The list's row must carry the id the database gave the product, so a later edit or
            ' delete reaches the right record.
            Assert.Equal(New LiteManager().ExecuteScalar("SELECT id_products FROM products"), CLng(frm.dgvSearchResult.Rows(0).Tag))
            ' A product saved with no stock leaves the reports table empty.
            Assert.Equal(0, New LiteManager().GetRecordCount("SELECT * FROM reports"))
        End Using
    End Sub

    ' A taken article is refused, and nothing is written.
    <Fact>
    Public Sub NewProductWithATakenArticleIsRefused()
        NewDatabase()
        AddProduct("A-1", "Ручка", 10, 7)
        Using d As New Dialogs
            Dim frm As frmProductsList = OpenCatalogue()
            d.Answer(Sub(f)
                         Dim edit As frmProductEdit = CType(f, frmProductEdit)
                         edit.tbArticle.Text = "A-1"
                         edit.tbProductName.Text = "Карандаш"
                         edit.tbPrice.Text = "3"
                         edit.btnSave.PerformClick()
                         ' The refused save keeps the window open, so the callback closes it
                         ' itself; otherwise the btnAdd click would not finish.
                         Assert.True(edit.Visible)
                         edit.Close()
                     End Sub)
            frm.btnAdd.PerformClick()
            ' Single proves the refusal is the only message. StartsWith is used because the text
            ' goes on after the quoted article.
            Assert.StartsWith("Артикульный номер ""A-1"" уже занят!", d.Messages.Single)
            ' Only the first product remains; the refused one was never inserted.
            Assert.Equal(1, New LiteManager().GetRecordCount("SELECT * FROM products"))
        End Using
    End Sub

    ' Job 10: a product is loaded, changed and saved; the change of its count is a movement out.
    <Fact>
    Public Sub EditedProductIsSavedWithItsMovement()
        NewDatabase()
        AddProduct("A-1", "Ручка", 10, 7)
        Using d As New Dialogs
            Dim frm As frmProductsList = OpenCatalogue()
            d.Answer(Sub(f)
                         Dim edit As frmProductEdit = CType(f, frmProductEdit)
                         ' The edit window is filled from the product of the clicked row: price
                         ' "10", count "7".
                         Assert.Equal({"A-1", "Ручка", "10", "7"}, {edit.tbArticle.Text, edit.tbProductName.Text, edit.tbPrice.Text, edit.tbCount.Text})
                         edit.tbProductName.Text = "Ручка синяя"
                         edit.tbCount.Text = "4"
                         edit.btnSave.PerformClick()
                     End Sub)
            ' Column 4 is the "Редактировать" button of the first row.
            ClickCell(frm.dgvSearchResult, 4, 0)
            Assert.Equal({"A-1", "Ручка синяя", "4", "10"}, Cells(frm.dgvSearchResult.Rows(0)).Take(4))
            Dim movement As DataRow = New LiteManager().GetRow("SELECT * FROM reports")
            ' The count going from 7 to 4 is logged as one movement out (type -1) of 7 - 4 = 3,
            ' not as a negative count.
            Assert.Equal({-1L, 3L}, {movement("type"), movement("count")})
            Assert.Equal("Ручка синяя", New LiteManager().ExecuteScalar("SELECT product_name FROM products"))
        End Using
    End Sub

    ' Job 11: a product is deleted once the administrator confirms it.
    <Fact>
    Public Sub ProductIsDeletedAfterConfirmation()
        NewDatabase()
        AddProduct("A-1", "Ручка", 10, 7)
        Using d As New Dialogs
            Dim frm As frmProductsList = OpenCatalogue()
            ' The first delete click is answered No, so the row and the record must stay.
            d.Answer(DialogResult.No)
            ' Column 5 is the "Удалить" button.
            ClickCell(frm.dgvSearchResult, 5, 0)
            Assert.Equal(1, frm.dgvSearchResult.Rows.Count)
            d.Answer(DialogResult.Yes)
            ClickCell(frm.dgvSearchResult, 5, 0)
            Assert.Equal(0, frm.dgvSearchResult.Rows.Count)
            ' After the Yes, both the grid row and the products record are gone.
            Assert.Equal(0, New LiteManager().GetRecordCount("SELECT * FROM products"))
        End Using
    End Sub

    ' Job 12: the product's stock movements of the chosen days.
    <Fact>
    Public Sub MovementReportListsTheProductsMovements()
        NewDatabase()
        Dim id As Integer = AddProduct("A-1", "Ручка", 10, 7)
        Using lm As New LiteManager
            ' One incoming movement of 7 dated 40 days back, and one outgoing movement of 2 dated
            ' now. [type] and [count] are bracketed as in Jet, which SQLite also accepts.
            lm.ExecuteNonQuery("INSERT INTO reports (id_products, id_users, [type], [count], comments, date_created) VALUES (" & id & ", 2, 1, 7, '', '" & Now.AddDays(-40).ToString("yyyy-MM-dd HH:mm:ss") & "')")
            lm.ExecuteNonQuery("INSERT INTO reports (id_products, id_users, [type], [count], comments, date_created) VALUES (" & id & ", 2, -1, 2, '', '" & Now.ToString("yyyy-MM-dd HH:mm:ss") & "')")
        End Using
        Using d As New Dialogs
            ' The edit window is opened directly on the product whose id is in Tag, without going
            ' through the catalogue.
            Dim edit As New frmProductEdit With {.Tag = id}
            edit.Show()
            d.Answer(Sub(f)
                         Dim report As frmMoveReport = CType(f, frmMoveReport)
                         Assert.Equal("Ручка (арт. № A-1)", report.lblProductName.Text)
                         ' The report's default period does not reach back 40 days, so only
                         ' today's movement out shows, as "Списано" with 2.
                         Assert.Equal({"Списано", "2"}, Cells(Assert.Single(report.dgvReport.Rows.Cast(Of DataGridViewRow))).Take(2))
                         ' Moving the start back 40 days takes in the older movement as well.
                         report.DateStart.Value = Now.AddDays(-40)
                         report.btnShow.PerformClick()
                         Assert.Equal(2, report.dgvReport.Rows.Count)
                         report.Close()
                     End Sub)
            edit.btnReport.PerformClick()
            Assert.Empty(d.Messages)
        End Using
    End Sub

    ' Job 13: the product's sales of the chosen days; «Детали» prints the whole receipt.
    <Fact>
    Public Sub SalesReportListsAndPrintsTheProductsReceipts()
        NewDatabase()
        NewTempFolder()
        Dim id As Integer = AddProduct("A-1", "Ручка", 10, 7)
        Dim other As Integer = AddProduct("B-2", "Тетрадь", 25, 3)
        ' Three sales: one of this product two months ago, one of it now, and one of the other
        ' product now. Only the second one may appear in the report.
        AddSale(id, 1, 10, Now.AddMonths(-2))
        Dim receipt As Integer = AddSale(id, 2, 10, Now)
        AddSale(other, 1, 25, Now)
        Using d As New Dialogs
            Dim edit As New frmProductEdit With {.Tag = id}
            edit.Show()
            d.Answer(Sub(f)
                         Dim report As frmPaymentReport = CType(f, frmPaymentReport)
                         Dim row As DataGridViewRow = Assert.Single(report.dgvReport.Rows.Cast(Of DataGridViewRow))
                         ' The row reads receipt, price, quantity, sum: 10 × 2 = 20.
                         Assert.Equal({CStr(receipt), "10", "2", "20"}, Cells(row).Take(4))
                         ' Column 5 is «Детали», which writes the receipt's page into the temp
                         ' folder.
                         ClickCell(report.dgvReport, 5, 0)
                         report.Close()
                     End Sub)
            edit.btnBookings.PerformClick()
            Assert.Empty(d.Messages)
            Dim page As String = ReadPrint("myshop-iii-" & receipt & ".html")
            ' "d5" pads the number to five digits, as the receipt title does: receipt 1 is
            ' "00001".
            Assert.Contains("Товарный чек № " & receipt.ToString("d5"), page)
            ' The sum of 20 appears in words on the printed page.
            Assert.Contains("Двадцать рублей 00 копеек", page)
        End Using
    End Sub

End Class
End Namespace
