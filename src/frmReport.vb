' Builds a sales report for a chosen date range and prints single receipts from it. Button1_Click
' queries bookings with their item count and sum, fills dgvReport, and shades the rows by day
' while a progress bar advances. Each grid row keeps its booking id in Tag, which
' dgvReport_CellContentClick reads to fill the Check resource template and open the result as an
' HTML file. Loading the form sets both pickers to now and builds today's report straight away.
Imports System.IO
Imports System.Data.OleDb

Namespace MyShop
Public Class frmReport

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Сформировать отчёт по продажам
        tlpProgress.Visible = True
        dgvReport.Visible = False
        Button1.Enabled = False

        Try
            ' The grid is cleared before the query, so a failing query leaves it empty rather than
            ' showing stale rows.
            dgvReport.Rows.Clear()
            Using db As New LiteManager

                ' OleDb parameters are bound by position, so @ds must be added before @de to match
                ' the two ? placeholders in order. Sorting by date_created descending keeps each
                ' day's rows together, which the day shading below depends on.
                Dim cmd As New OleDbCommand("SELECT *, (SELECT COUNT(*) FROM bookings_items WHERE id_bookings = b.id_bookings) AS totalCount, (SELECT SUM(price * [count]) FROM bookings_items WHERE id_bookings = b.id_bookings) AS summ FROM bookings AS b WHERE DateDiff('y', ?, date_created) >= 0 AND DateDiff('y', ?, date_created) <= 0 ORDER BY date_created DESC")
                cmd.Parameters.Add("@ds", OleDbType.Date).Value = DateStart.Value
                cmd.Parameters.Add("@de", OleDbType.Date).Value = DateEnd.Value
                Dim tblData As DataTable = db.GetTable(cmd)
                ' Lets the progress panel repaint before the row loop starts.
                Application.DoEvents()
                ProgressBar1.Value = 0
                ProgressBar1.Maximum = tblData.Rows.Count

                Dim processStepper As Integer = 0
                Dim counter As Integer = 0
                Dim rowParity As Integer = 0

                ' Sets how many rows pass between progress updates. For example, 2000 rows gives
                ' 2000*10/100 = 200, so the bar moves every 200 rows. At most 1000 rows, or
                ' exactly 5000, leaves processStepper at 0, and the bar then updates on every row.
                If ProgressBar1.Maximum > 1000 AndAlso ProgressBar1.Maximum < 5000 Then
                    processStepper = ProgressBar1.Maximum * 10 / 100
                ElseIf ProgressBar1.Maximum > 5000 Then
                    processStepper = ProgressBar1.Maximum * 20 / 100
                End If

                ' A year-1 date marks that there is no previous row yet, so the first row never
                ' flips the shading.
                Dim lastDate As Date = New Date
                Dim dayShaded As Boolean = False

                For Each row As DataRow In tblData.Rows
                    ' Добавляем строку с чеком в таблицу
                    dgvReport.Rows.Add(row("id_bookings"), row("totalCount"), row("summ"), row("date_created"), "Детали")
                    ' The Tag holds the booking id that the receipt printer reads when the Детали
                    ' cell is clicked.
                    dgvReport.Rows(dgvReport.Rows.Count - 1).Tag = row("id_bookings")

                    If lastDate.Year <> 1 Then
                        ' The shading flips whenever the calendar day changes from the previous
                        ' row's day.
                        If DateDiff(DateInterval.Day, lastDate, row("date_created")) <> 0 Then
                            dayShaded = Not dayShaded
                        End If
                    End If
                    ' Every other day is tinted, and within a tinted day rowParity alternates the
                    ' two colours row by row. Other days keep the grid's white and WhiteSmoke styles.
                    If dayShaded Then
                        If rowParity = 1 Then
                            dgvReport.Rows(dgvReport.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Wheat
                        Else
                            dgvReport.Rows(dgvReport.Rows.Count - 1).DefaultCellStyle.BackColor = Color.OldLace
                        End If
                    End If

                    counter += 1
                    If processStepper <= 0 OrElse counter Mod processStepper = 0 Then
                        ProgressBar1.Value = counter
                        Application.DoEvents()
                    End If
                    ' rowParity runs across all rows and is not reset at a day boundary, so a
                    ' tinted day may begin with either colour.
                    rowParity += 1
                    If rowParity > 1 Then rowParity = 0

                    ' If parsing fails, lastDate is reset to year 1, so the next row skips the
                    ' day check.
                    DateTime.TryParse(row("date_created"), lastDate)
                Next

            End Using
        Catch ex As Exception
            MsgBox("Ошибка. Не удалось сформировать отчёт :(" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Ошибка")
        End Try

        tlpProgress.Visible = False
        dgvReport.Visible = True
        Button1.Enabled = True
    End Sub

    Private Sub frmReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each assignment raises a ValueChanged handler, which keeps the two pickers in line with
        ' each other.
        DateStart.Value = Now
        DateEnd.Value = Now

        ' Выравнивание по центру
        dgvReport.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvReport.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvReport.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvReport.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Форматирование
        dgvReport.Columns(0).DefaultCellStyle.Format = "d5"
        dgvReport.Columns(2).DefaultCellStyle.Format = "##,###,##0.00"
        dgvReport.Columns(3).DefaultCellStyle.Format = "dd.MM.yyyy HH:mm:ss"

        ' Builds the report as soon as the form opens. The handler does not use its arguments, so
        ' Nothing is passed for e.
        Button1_Click(Button1, Nothing)
    End Sub

    Private Sub dgvReport_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvReport.CellContentClick
        ' Column 4 is the Детали column added with each row. A negative RowIndex is a header click
        ' and is ignored.
        If e.ColumnIndex = 4 AndAlso e.RowIndex >= 0 Then
            ' Печатаем чек
            Try
                Dim html As String = ""
                Using db As New LiteManager
                    ' The template uses the markers {0} to {5}, which are replaced as plain text
                    ' with String.Replace rather than with String.Format.
                    html = My.Resources.Check

                    Dim cmd As New OleDbCommand("SELECT * FROM bookings WHERE id_bookings = ?")
                    cmd.Parameters.AddWithValue("@id", dgvReport.Rows(e.RowIndex).Tag)
                    Dim dr1 As DataRow = db.GetRow(cmd)
                    html = html.Replace("{0}", CInt(dr1("id_bookings")).ToString("d5"))
                    html = html.Replace("{1}", CDate(dr1("date_created")).ToShortDateString)

                    Dim summBookings As Double = 0

                    cmd = New OleDbCommand("SELECT bookings_items.*, products.article, products.product_name FROM bookings_items INNER JOIN products ON products.id_products = bookings_items.id_products WHERE id_bookings = ? ORDER BY id_bookings_items ASC")
                    cmd.Parameters.AddWithValue("@id", dgvReport.Rows(e.RowIndex).Tag)
                    Dim dt2 As DataTable = db.GetTable(cmd)

                    Dim indexRow As Integer = 1
                    Dim positions As String = ""
                    For Each dr2 As DataRow In dt2.Rows
                        ' The total is summed from the item rows themselves and is not taken from
                        ' the report's summ column.
                        summBookings += (dr2("price") * dr2("count"))

                        positions &= String.Format("<tr><td style='text-align:center'>{0}.</td><td style='text-align:center'>{1}</td><td style='text-align:left'>{2}</td><td style='text-align:center'>{3}</td><td style='text-align:center'>{4}</td><td style='text-align:center'>{5}</td></tr>", indexRow, dr2("article"), dr2("product_name"), CDbl(dr2("price")).ToString("##,###,##0.00"), dr2("count"), (CDbl(dr2("price") * dr2("count")).ToString("##,###,##0.00")))
                        indexRow += 1
                    Next
                    html = html.Replace("{2}", positions)
                    ' The number of item lines is converted to text implicitly.
                    html = html.Replace("{3}", dt2.Rows.Count)
                    html = html.Replace("{4}", MoneyToWord(summBookings, 0))
                    html = html.Replace("{5}", summBookings.ToString("##,###,##0.00"))
                End Using

                ' One file per receipt id, so printing the same receipt again overwrites its file.
                Using temphtmlstream As New FileStream(Path.Combine(__TempFolder, "myshop-ii-" & dgvReport.Rows(e.RowIndex).Tag.ToString & ".html"), FileMode.Create, FileAccess.Write, FileShare.Read)
                    ' The HTML is written in the Windows-1251 code page.
                    Using sw As New StreamWriter(temphtmlstream, System.Text.Encoding.GetEncoding(1251))
                        sw.Write(html)
                    End Using
                End Using

                ' Opening the file through the shell hands it to whatever program is registered
                ' for .html files.
                Process.Start(Path.Combine(__TempFolder, "myshop-ii-" & dgvReport.Rows(e.RowIndex).Tag.ToString & ".html"))
            Catch ex As Exception
                MsgBox("Ошибка. Не удалось сформировать чек для печати." & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Ошибка")
            End Try
        End If
    End Sub

    Private Sub DateStart_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateStart.ValueChanged
        ' When the end falls on or before the start's day, the end takes the start's full value,
        ' so the range never runs backwards.
        If DateDiff(DateInterval.Day, DateStart.Value, DateEnd.Value) <= 0 Then DateEnd.Value = DateStart.Value
    End Sub

    Private Sub DateEnd_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEnd.ValueChanged
        ' Does the same in the other direction: an end set before the start drags the start along
        ' with it.
        If DateDiff(DateInterval.Day, DateStart.Value, DateEnd.Value) <= 0 Then DateStart.Value = DateEnd.Value
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmReport_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Escape closes the form, the same as btnCancel.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

End Class
End Namespace
