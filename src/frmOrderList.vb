' Shows a sales receipt for the booking whose id is in the form's Tag, and builds a matching
' printable HTML copy. On load, one query reads the booking header and a second joins its items
' with products. Each item is added to the grid and appended as an HTML table row while the total
' accumulates. The resource template's {0}–{5} placeholders are filled in the same pass and kept
' in _Print. The print button writes _Print to a temp file and opens it, so it relies on Load
' having run first; a failure in either step is shown in a message box.
Imports System.IO
Imports System.Text

Namespace MyShop
Public Class frmOrderList
    ''' <summary>
    ''' Holds the filled receipt HTML; it stays empty if loading fails before the template is read.
    ''' </summary>
    Private _Print As String = ""

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Close()
    End Sub

    Private Sub frmOrderList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

    End Sub

    Private Sub frmOrderList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Tag must convert with CInt to the booking id; for example, 42 gives the title number
            ' 00042.
            Me.Text = "Товарный чек № " & CInt(Me.Tag).ToString("d5")


            ' Columns 3 and 5 hold the price and the line total, matching the value order used in
            ' Rows.Add below.
            dgvSelected.Columns(3).DefaultCellStyle.Format = "##,###,##0.00"
            dgvSelected.Columns(5).DefaultCellStyle.Format = "##,###,##0.00"

            dgvSelected.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvSelected.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvSelected.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvSelected.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvSelected.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            Using db As New LiteManager
                _Print = My.Resources.Check

                Dim cmd As New OleDb.OleDbCommand("SELECT * FROM bookings WHERE id_bookings = " & CInt(Me.Tag))
                Dim row As DataRow = db.GetRow(cmd)
                lblCheckNum.Text = CInt(row("id_bookings")).ToString("d5")
                lblDate.Text = "от " & CDate(row("date_created")).ToShortDateString & " г."

                ' Placeholders are filled with String.Replace rather than String.Format, so other
                ' braces in the HTML template are left untouched.
                _Print = _Print.Replace("{0}", CInt(row("id_bookings")).ToString("d5"))
                _Print = _Print.Replace("{1}", CDate(row("date_created")).ToShortDateString)



                Dim sum As Double = 0
                ' Clearing first keeps the grid row count equal to the number of items read below.
                dgvSelected.Rows.Clear()

                cmd = New OleDb.OleDbCommand("SELECT bookings_items.*, products.article, products.product_name FROM bookings_items INNER JOIN products ON products.id_products = bookings_items.id_products WHERE id_bookings = " & CInt(Me.Tag) & " ORDER BY id_bookings_items ASC")
                Dim dt As DataTable = db.GetTable(cmd)

                Dim idx As Integer = 1
                Dim positions As String = ""

                For Each r As DataRow In dt.Rows
                    ' The line total is price times count; for example, 150.5 × 2 = 301, shown as
                    ' 301.00, and the same product is added to sum.
                    dgvSelected.Rows.Add(idx, r("article"), r("product_name"), r("price"), r("count"), r("price") * r("count"))
                    sum += r("price") * r("count")

                    ' idx numbers positions from 1 in id_bookings_items order, so the grid and the
                    ' HTML list agree.
                    positions &= String.Format("<tr><td style='text-align:center'>{0}.</td><td style='text-align:center'>{1}</td><td style='text-align:left'>{2}</td><td style='text-align:center'>{3}</td><td style='text-align:center'>{4}</td><td style='text-align:center'>{5}</td></tr>", idx, r("article"), r("product_name"), CDbl(r("price")).ToString("##,###,##0.00"), r("count"), CDbl(r("price") * r("count")).ToString("##,###,##0.00"))

                    idx += 1
                Next

                _Print = _Print.Replace("{2}", positions)
                _Print = _Print.Replace("{3}", dgvSelected.Rows.Count)
                ' The same sum feeds both the words form and the numeric total, in the HTML and on
                ' the form.
                _Print = _Print.Replace("{4}", MoneyToWord(sum, 0))
                _Print = _Print.Replace("{5}", sum.ToString("##,###,##0.00"))


                lblTotalCount.Text = String.Format("Всего наименований товаров: {0}", dgvSelected.Rows.Count())
                tbSum.Text = MoneyToWord(sum, 0)
                lblItog.Text = String.Format("ИТОГО: {0}", sum.ToString("##,###,##0.00"))

            End Using

        Catch ex As Exception
            MsgBox("Ошибка при загрузке товарного чека." & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Ошибка")
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' One file per booking; FileMode.Create overwrites an earlier copy for the same Tag.
            Using fs As New FileStream(IO.Path.Combine(__TempFolder, "myshop-" & Me.Tag.ToString & ".html"), FileMode.Create, FileAccess.Write, FileShare.Read)
                ' Written in the Windows-1251 Cyrillic code page; characters outside it are not
                ' kept as written.
                Using sw As New StreamWriter(fs, Encoding.GetEncoding(1251))
                    sw.Write(_Print)
                End Using
            End Using

            ' Hands the written file to the shell, which normally opens it in the default program
            ' for .html files.
            Process.Start(Path.Combine(__TempFolder, "myshop-" & Me.Tag.ToString & ".html"))
        Catch ex As Exception
            MsgBox("Ошибка. Не удалось сформировать чек для печати." & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Ошибка")
        End Try
    End Sub
End Class
End Namespace
