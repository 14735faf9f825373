Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports Xunit

' The forms share the program's globals (the connection string, the user), so tests run one by one.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Namespace MyShop
''' <summary>
''' What the tests share: a database of their own, made from src/schema.sql as the build makes
''' data.mdb, and the mouse and keyboard on the forms' grids.
''' </summary>
Public Module Shop

    ''' <summary>
    ''' Points the program at a new copy of the database and returns its path.
    ''' </summary>
    Public Function NewDatabase() As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "myshop-test-" & Guid.NewGuid.ToString & ".mdb")
        File.WriteAllBytes(path, New Byte() {})
        __ConnectionString = String.Format("Provider=Microsoft.Jet.OLEDB.4.0; Data Source={0};", path)
        Using lm As New LiteManager
            lm.ExecuteNonQuery(File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "schema.sql")))
        End Using
        Return path
    End Function

    ''' <summary>
    ''' Points the program's temp folder, where receipts are printed, at a new folder.
    ''' </summary>
    Public Sub NewTempFolder()
        __TempFolder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString)).FullName
    End Sub

    ''' <summary>
    ''' Reads a printed receipt from the temp folder in the code page it is written in.
    ''' </summary>
    Public Function ReadPrint(ByVal name As String) As String
        Return File.ReadAllText(Path.Combine(__TempFolder, name), Text.Encoding.GetEncoding(1251))
    End Function

    ''' <summary>
    ''' Adds a product as the catalogue holds it and returns its id.
    ''' </summary>
    Public Function AddProduct(ByVal article As String, ByVal name As String, ByVal price As Double, ByVal count As Integer) As Integer
        Using lm As New LiteManager
            Dim cmd As New OleDb.OleDbCommand("INSERT INTO products (id_categories, article, product_name, price, [count], date_created, date_update, id_users, comments) VALUES (0, ?, ?, ?, ?, ?, ?, 1, '')")
            cmd.Parameters.AddWithValue("@article", article)
            cmd.Parameters.AddWithValue("@product_name", name)
            cmd.Parameters.AddWithValue("@price", price)
            cmd.Parameters.AddWithValue("@count", count)
            cmd.Parameters.AddWithValue("@date_created", Now)
            cmd.Parameters.AddWithValue("@date_update", Now)
            lm.ExecuteNonQuery(cmd)
            Return CInt(lm.ExecuteScalar("SELECT MAX(id_products) FROM products"))
        End Using
    End Function

    ''' <summary>
    ''' Writes a sale of a product as frmMain does: a booking of the day given and its item.
    ''' </summary>
    Public Function AddSale(ByVal productId As Integer, ByVal count As Integer, ByVal price As Double, ByVal day As Date) As Integer
        Using lm As New LiteManager
            Dim cmd As New OleDb.OleDbCommand("INSERT INTO bookings (id_users, comments, date_created) VALUES (1, '', ?)")
            cmd.Parameters.AddWithValue("@date_created", day)
            lm.ExecuteNonQuery(cmd)
            Dim id As Integer = CInt(lm.ExecuteScalar("SELECT MAX(id_bookings) FROM bookings"))
            cmd = New OleDb.OleDbCommand("INSERT INTO bookings_items (id_bookings, id_products, [count], price) VALUES (?, ?, ?, ?)")
            cmd.Parameters.AddWithValue("@id_bookings", id)
            cmd.Parameters.AddWithValue("@id_products", productId)
            cmd.Parameters.AddWithValue("@count", count)
            cmd.Parameters.AddWithValue("@price", price)
            lm.ExecuteNonQuery(cmd)
            Return id
        End Using
    End Function

    ''' <summary>
    ''' Clicks into a grid's cell as the mouse does: the grid raises CellContentClick.
    ''' </summary>
    Public Sub ClickCell(ByVal grid As DataGridView, ByVal column As Integer, ByVal row As Integer)
        GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, New Object() {New DataGridViewCellEventArgs(column, row)})
    End Sub

    ''' <summary>
    ''' Types a quantity into a grid's cell through its editing control and leaves the cell.
    ''' </summary>
    Public Sub EnterQuantity(ByVal grid As DataGridView, ByVal column As Integer, ByVal row As Integer, ByVal text As String)
        grid.CurrentCell = grid.Rows(row).Cells(column)
        grid.BeginEdit(True)
        grid.EditingControl.Text = text
        grid.EndEdit()
    End Sub
End Module

''' <summary>
''' Answers, in order, each message box and modal window that opens while it lives: a handler the
''' test gave takes the next one, else it is closed with OK. The texts of the message
''' boxes are kept in Messages. A handler's failure closes its window and fails the test.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly Handlers As New Queue(Of Action(Of Form))
    Private ReadOnly Answered As New HashSet(Of Form)
    Private Failure As ExceptionDispatchInfo
    Private WithEvents Clock As New Timer With {.Interval = 20, .Enabled = True}

    Public Sub Answer(ByVal handler As Action(Of Form))
        Handlers.Enqueue(handler)
    End Sub

    Public Sub Answer(ByVal result As DialogResult)
        Answer(Sub(f) f.DialogResult = result)
    End Sub

    Private Sub Clock_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Clock.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            ' Only once it is shown: a form's Load may let this tick run (DoEvents) before it is filled.
            Dim shown As Boolean = CBool(GetType(Form).GetField("shown_raised", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
            If f.Modal AndAlso shown AndAlso Answered.Add(f) Then
                Dim text As FieldInfo = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                If text IsNot Nothing Then Messages.Add(CStr(text.GetValue(f)))
                If Handlers.Count > 0 Then
                    ' Run after this tick, so that the boxes the handler opens are answered too.
                    Dim handler As Action(Of Form) = Handlers.Dequeue()
                    f.BeginInvoke(New MethodInvoker(Sub() Handle(f, handler)))
                Else
                    f.DialogResult = DialogResult.OK
                End If
            End If
        Next
    End Sub

    Private Sub Handle(ByVal f As Form, ByVal handler As Action(Of Form))
        Try
            handler(f)
        Catch ex As Exception
            If Failure Is Nothing Then Failure = ExceptionDispatchInfo.Capture(ex)
            f.Close()
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clock.Dispose()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            f.Close()
        Next
        If Failure IsNot Nothing Then Failure.Throw()
        Assert.Empty(Handlers)
    End Sub
End Class
End Namespace
