' Shows one product's stock movements in a grid, limited to a date range picked with two date
' controls. On load the range defaults to the last month, the column layout is set and the report
' is built at once by calling the Show handler directly. The product id is read from the form's
' Tag, so it must be set before the form loads. The two date handlers keep the start day no later
' than the end day, and Cancel or Escape closes the form.
Namespace MyShop
Public Class frmMoveReport

    Private Sub frmMoveReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load      'Форма загрузки
        DateStart.Value = Now.AddMonths(-1)
        DateEnd.Value = Now
        dgvReport.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvReport.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvReport.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvReport.Columns(2).DefaultCellStyle.Format = "dd.MM.yyyy HH:mm:ss"
        Call btnShow_Click(btnShow, Nothing)
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ' The grid is hidden and the button disabled while rows are added, so a second click
        ' cannot re-enter this handler during the DoEvents calls below.
        tlpProgress.Visible = True
        dgvReport.Visible = False
        btnShow.Enabled = False
        Dim counter As Integer = 0
        Try
            dgvReport.Rows.Clear()
            Using lm As New LiteManager
                ' OleDb ignores parameter names and binds each ? by position, so the three Add
                ' calls must stay in this order. The DateDiff checks keep rows whose creation day
                ' falls from the start day to the end day, inclusive, newest first.
                Dim cmd As New OleDb.OleDbCommand("SELECT * FROM reports WHERE id_products = ? AND (DateDiff('y', ?, date_created) >= 0 AND DateDiff('y', ?, date_created) <= 0) ORDER BY date_created DESC")
                cmd.Parameters.Add("@id_products", OleDb.OleDbType.Integer).Value = Tag
                cmd.Parameters.Add("@ds", OleDb.OleDbType.Date).Value = DateStart.Value
                cmd.Parameters.Add("@de", OleDb.OleDbType.Date).Value = DateEnd.Value
                Dim lTable As DataTable = lm.GetTable(cmd)
                Application.DoEvents()
                ProgressBar1.Value = 0
                ProgressBar1.Maximum = lTable.Rows.Count
                Dim iter As Integer = 0
                Dim rowParity As Integer = 0
                ' Sets how often the progress bar is refreshed. For example, 2000 rows gives iter
                ' 200, so it updates every 200 rows. With 1000 rows or fewer, or exactly 5000,
                ' iter stays 0 and it updates on every row.
                If ProgressBar1.Maximum > 1000 AndAlso ProgressBar1.Maximum < 5000 Then
                    iter = CInt(ProgressBar1.Maximum * 10 / 100)
                ElseIf ProgressBar1.Maximum > 5000 Then
                    iter = CInt(ProgressBar1.Maximum * 20 / 100)
                End If
                ' Year 1 means there is no previous row yet, so the first row never flips the
                ' shading.
                Dim oldDate As Date = New Date(1, 1, 1)
                Dim dayShaded As Boolean = False
                For Each r As DataRow In lTable.Rows
                    ' Type -1 is shown as a write-off in red. Any other value is shown as an
                    ' arrival in green.
                    dgvReport.Rows.Add(New Object() {If(r("type") = -1, "Списано", "Приход"), r("count"), r("date_created")})
                    If r("type") = -1 Then
                        dgvReport.Rows(dgvReport.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Red
                    Else
                        dgvReport.Rows(dgvReport.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Green
                    End If
                    ' Because rows are sorted by date, a change of calendar day from the previous
                    ' row flips the shading, so consecutive days form alternating bands.
                    If oldDate.Year <> 1 AndAlso DateAndTime.DateDiff(DateInterval.Day, oldDate, CDate(r("date_created"))) <> 0 Then
                        dayShaded = Not dayShaded
                    End If
                    ' rowParity alternates 0,1 on every row, so rows within a shaded day alternate
                    ' Wheat and OldLace. Unshaded days keep the grid's White/WhiteSmoke.
                    If dayShaded Then
                        If rowParity = 1 Then
                            dgvReport.Rows(dgvReport.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Wheat
                        Else
                            dgvReport.Rows(dgvReport.Rows.Count - 1).DefaultCellStyle.BackColor = Color.OldLace
                        End If
                    End If
                    counter += 1
                    If iter <= 0 OrElse counter Mod iter = 0 Then
                        ProgressBar1.Value = counter
                        Application.DoEvents()
                    End If
                    rowParity += 1
                    If rowParity > 1 Then rowParity = 0
                    ' Keeps this row's date for the next comparison. If parsing fails, oldDate is
                    ' reset to year 1, so the next row does not flip the shading.
                    DateTime.TryParse(CStr(r("date_created")), oldDate)
                Next
            End Using
        Catch ex As Exception
            MsgBox("Ошибка. Не удалось сформировать отчёт :(" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Ошибка")
        End Try
        ' This runs after both success and error, so the form is always usable again.
        tlpProgress.Visible = False
        dgvReport.Visible = True
        btnShow.Enabled = True
    End Sub

    Private Sub DateStart_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateStart.ValueChanged
        ' If the start is moved to the end's day or later, the end is set to match, for example
        ' start three days after end gives -3. When both fall on the same day, this also copies
        ' the time across.
        If DateAndTime.DateDiff(DateInterval.Day, DateStart.Value, DateEnd.Value) <= 0 Then
            DateEnd.Value = DateStart.Value
        End If
    End Sub

    Private Sub DateEnd_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEnd.ValueChanged
        ' Mirrors the start handler. Moving the end onto or before the start's day pulls the start
        ' to it.
        If DateAndTime.DateDiff(DateInterval.Day, DateStart.Value, DateEnd.Value) <= 0 Then
            DateStart.Value = DateEnd.Value
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmMoveReport_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
End Namespace
