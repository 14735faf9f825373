' Shows, for the product id held in the form's Tag, every booking line within a chosen date range,
' and builds a printable HTML receipt for one booking on demand. Loading the form sets a one-month
' range and runs the same show handler that the button uses. The show handler fills the grid from
' one joined query, shades rows by day and updates the progress bar. Clicking a row's last cell
' reads that row's Tag (the booking id) and fills the Check template. Both handlers open their own
' LiteManager and report any exception in a message box.
Imports System.IO
Imports System.Text

Namespace MyShop
Public Class frmPaymentReport
    Private Sub frmPaymentReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The default range runs from one month ago to now. The query compares whole days, so the
        ' time-of-day part of these values does not exclude rows.
        DateStart.Value = Now.AddMonths(-1)
        DateEnd.Value = Now

        dgvReport.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvReport.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvReport.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvReport.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvReport.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvReport.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' "d5" pads the booking id to five digits (42 becomes 00042), the same form the receipt
        ' uses for its number placeholder.
        dgvReport.Columns(0).DefaultCellStyle.Format = "d5"
        dgvReport.Columns(1).DefaultCellStyle.Format = "##,###,##0.00"
        dgvReport.Columns(3).DefaultCellStyle.Format = "##,###,##0.00"
        dgvReport.Columns(4).DefaultCellStyle.Format = "dd.MM.yyyy HH:mm:ss"

        ' Called directly so the report is filled as soon as the form opens. The handler ignores
        ' its arguments, so passing Nothing is harmless.
        btnShow_Click(btnShow, Nothing)
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ' The grid is hidden and the button disabled while loading. The steps after the Try block
        ' restore them even when the query or filling fails.
        tlpProgress.Visible = True
        dgvReport.Visible = False

        btnShow.Enabled = False
        Try
            dgvReport.Rows.Clear()

            Using lm As LiteManager = New LiteManager
                Dim comm As OleDb.OleDbCommand
                Dim table As DataTable

                ' DateDiff('y', ...) counts day boundaries, so a row passes when its date_created
                ' falls on or after the start day and on or before the end day. The three ?
                ' placeholders are filled in the order the parameters are added, not by their
                ' names. Sorting newest first keeps each day's rows together, which the shading
                ' below depends on.
                comm = New OleDb.OleDbCommand("SELECT *, (price * [count]) AS summ, bookings.id_bookings AS id FROM bookings INNER JOIN bookings_items ON bookings.id_bookings = bookings_items.id_bookings WHERE id_products = ? AND (DateDiff('y', ?, date_created) >= 0 AND DateDiff('y', ?, date_created) <= 0) ORDER BY date_created DESC")
                comm.Parameters.Add("@id_products", OleDb.OleDbType.Integer).Value = Tag
                comm.Parameters.Add("@ds", OleDb.OleDbType.Date).Value = DateStart.Value
                comm.Parameters.Add("@de", OleDb.OleDbType.Date).Value = DateEnd.Value

                table = lm.GetTable(comm)
                Application.DoEvents()

                Dim rows As Integer
                Dim percent As Integer
                Dim dayShaded As Boolean
                Dim lastdate As Date
                Dim rowParity As Byte

                ProgressBar1.Value = 0
                ProgressBar1.Maximum = table.Rows.Count

                percent = 0
                rows = 0
                rowParity = 0
                ' percent is the number of rows between progress updates. For 3000 rows it is 300.
                ' For 800 rows, or exactly 1000 or 5000, it stays 0 and the bar updates on every
                ' row.
                If ProgressBar1.Maximum > 1000 AndAlso ProgressBar1.Maximum < 5000 Then
                    percent = CInt(ProgressBar1.Maximum * 10 / 100)
                ElseIf ProgressBar1.Maximum > 5000 Then
                    percent = CInt(ProgressBar1.Maximum * 20 / 100)
                End If

                ' A new Date has year 1, which marks "no previous row" so the first row never
                ' flips the day shading.
                lastdate = New Date
                dayShaded = False


                For Each r As DataRow In table.Rows
                    With dgvReport.Rows
                        .Add(r.Item("id"), r.Item("price"), r.Item("count"), r.Item("summ"), r.Item("date_created"), "Детали")
                    End With
                    ' The booking id is stored on the row so the receipt click can query by it.
                    dgvReport.Rows(dgvReport.Rows.Count - 1).Tag = r.Item("id")

                    ' The shading flag flips only when the calendar day differs from the previous
                    ' row's day. For example, rows dated 5th, 5th, 4th keep one state for the
                    ' first two rows and flip at the third.
                    If lastdate.Year <> 1 AndAlso DateDiff(DateInterval.Day, lastdate, CDate(r.Item("date_created"))) <> 0 Then
                        dayShaded = Not dayShaded
                    End If

                    ' Only every other day is tinted. Within such a day, rowParity alternates Wheat
                    ' and OldLace per row. Other days keep the grid's White/WhiteSmoke alternation.
                    If dayShaded Then
                        If rowParity = 1 Then
                            dgvReport.Rows(dgvReport.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Wheat
                        Else
                            dgvReport.Rows(dgvReport.Rows.Count - 1).DefaultCellStyle.BackColor = Color.OldLace
                        End If
                    End If

                    rows = rows + 1
                    ' DoEvents lets the form repaint the progress bar during a long loop.
                    If percent <= 0 OrElse rows Mod percent = 0 Then
                        ProgressBar1.Value = rows
                        Application.DoEvents()
                    End If

                    ' Parity is not reset when the day changes, so the first row of a shaded day
                    ' can take either colour.
                    rowParity = rowParity + 1
                    If rowParity > 1 Then
                        rowParity = 0
                    End If

                    ' If parsing fails, lastdate becomes the year-1 default, and the next row will
                    ' not flip the shading.
                    Date.TryParse(CStr(r.Item("date_created")), lastdate)
                Next
            End Using
        Catch ex As Exception
            MsgBox("Ошибка. Не удалось сформировать отчёт :(" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Ошибка")
        End Try

        tlpProgress.Visible = False
        dgvReport.Visible = True
        btnShow.Enabled = True
    End Sub

    Private Sub DateStart_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateStart.ValueChanged
        ' Keeps the start on or before the end. Setting DateEnd raises its own handler, which
        ' finds a zero-day difference and sets DateStart to the value it already has.
        If DateDiff(DateInterval.Day, DateStart.Value, DateEnd.Value) <= 0 Then
            DateEnd.Value = DateStart.Value
        End If
    End Sub

    Private Sub DateEnd_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEnd.ValueChanged
        If DateDiff(DateInterval.Day, DateStart.Value, DateEnd.Value) <= 0 Then
            DateStart.Value = DateEnd.Value
        End If
    End Sub

    ''' <summary>
    ''' Column 5 holds the details cell added with each row. The RowIndex check skips clicks on the
    ''' header.
    ''' </summary>
    Private Sub dgvReport_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvReport.CellContentClick
        ' Кнопка Печать
        If e.ColumnIndex = 5 AndAlso e.RowIndex >= 0 Then
            Try
                Dim html As String = ""
                Using lm As LiteManager = New LiteManager
                    Dim rnum As Integer
                    Dim table As DataTable
                    Dim row As DataRow
                    Dim comm As OleDb.OleDbCommand
                    Dim positions As String
                    Dim total As Double
                    Dim item As DataRow

                    ' The template's placeholders {0} to {5} are replaced by the booking number,
                    ' date, item rows, item count, total in words and numeric total.
                    html = My.Resources.Check

                    comm = New OleDb.OleDbCommand("SELECT * FROM bookings WHERE id_bookings = ?")
                    comm.Parameters.Add("@id_bookings", OleDb.OleDbType.Integer).Value = dgvReport.Rows(e.RowIndex).Tag
                    row = lm.GetRow(comm)
                    html = html.Replace("{0}", CInt(row.Item("id_bookings")).ToString("d5"))
                    html = html.Replace("{1}", CDate(row.Item("date_created")).ToShortDateString)

                    total = 0
                    comm = New OleDb.OleDbCommand("SELECT bookings_items.*, products.article, products.product_name FROM bookings_items INNER JOIN products ON products.id_products = bookings_items.id_products WHERE id_bookings = ? ORDER BY id_bookings_items ASC")
                    comm.Parameters.Add("@id_bookings", OleDb.OleDbType.Integer).Value = dgvReport.Rows(e.RowIndex).Tag

                    table = lm.GetTable(comm)

                    rnum = 1
                    positions = ""
                    For Each item In table.Rows
                        ' Each line adds price × count, so price 150.00 with count 3 adds 450.00
                        ' to total.
                        total += item.Item("price") * item.Item("count")

                        positions &= String.Format("<tr><td style='text-align:center'>{0}.</td><td style='text-align:center'>{1}</td><td style='text-align:left'>{2}</td><td style='text-align:center'>{3}</td><td style='text-align:center'>{4}</td><td style='text-align:center'>{5}</td></tr>", _
                                                     rnum, item.Item("article"), item.Item("product_name"), CDbl(item.Item("price")).ToString("##,###,##0.00"), item.Item("count"), CDbl(item.Item("price") * item.Item("count")).ToString("##,###,##0.00"))
                        rnum += 1
                    Next
                    html = html.Replace("{2}", positions)
                    ' {3} receives the number of item lines, not the sum of their counts.
                    html = html.Replace("{3}", CStr(table.Rows.Count))
                    html = html.Replace("{4}", MoneyToWord(total, 0))
                    html = html.Replace("{5}", total.ToString("##,###,##0.00"))
                End Using
                ' FileMode.Create overwrites an earlier receipt for the same booking. The file is
                ' written in code page 1251.
                Using fs As FileStream = New FileStream(Path.Combine(__TempFolder, "myshop-iii-" & dgvReport.Rows(e.RowIndex).Tag.ToString & ".html"), FileMode.Create, FileAccess.Write, FileShare.Read)
                    Using sw As StreamWriter = New StreamWriter(fs, Encoding.GetEncoding(1251))
                        sw.Write(html)
                    End Using
                End Using

                ' Process.Start with a file path opens the file in the program the system
                ' associates with .html.
                Process.Start(Path.Combine(__TempFolder, "myshop-iii-" & dgvReport.Rows(e.RowIndex).Tag.ToString & ".html"))
            Catch ex As Exception
                MsgBox("Ошибка. Не удалось сформировать чек для печати." & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Ошибка")
            End Try
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmPaymentReport_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Escape closes the form, like the cancel button.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
End Namespace
