Imports Xunit

Namespace MyShop
''' <summary>
''' Calls LiteManager directly on a new database, with the Jet connection that is served by SQLite.
''' </summary>
Public Class DataTests

    ' Job 15: LiteManager's commands, tables, rows, scalars, record counts and fields.
    <Fact>
    Public Sub LiteManagerReadsAndWritesTheDatabase()
        NewDatabase()
        Using lm As New LiteManager
            lm.ExecuteNonQuery("INSERT INTO products (article, product_name, price, [count]) VALUES ('A-1', 'Ручка', 10, 7)")
            ' The command has no connection of its own; LiteManager runs it. The ? marks are bound
            ' in the order the parameters are added, and the @names play no part.
            Dim cmd As New OleDb.OleDbCommand("INSERT INTO products (article, product_name, price, [count]) VALUES (?, ?, ?, ?)")
            cmd.Parameters.AddWithValue("@article", "B-2")
            cmd.Parameters.AddWithValue("@product_name", "Тетрадь")
            cmd.Parameters.AddWithValue("@price", 25.5)
            cmd.Parameters.AddWithValue("@count", 3)
            lm.ExecuteNonQuery(cmd)
            Assert.Equal(2, lm.GetTable("SELECT * FROM products").Rows.Count)
            Assert.Equal("Тетрадь", lm.GetRow("SELECT * FROM products WHERE article = 'B-2'")("product_name"))
            ' COUNT(*) comes back as a Long.
            Assert.Equal(2L, lm.ExecuteScalar("SELECT COUNT(*) FROM products"))
            Assert.Equal(1, lm.GetRecordCount("SELECT * FROM products WHERE [count] > 5"))
            Assert.Equal("Ручка", lm.GetField("SELECT * FROM products WHERE article = 'A-1'", "product_name"))
            cmd = New OleDb.OleDbCommand("SELECT * FROM products WHERE article = ?")
            cmd.Parameters.AddWithValue("@article", "B-2")
            ' GetFields returns the values in the order of the names given: the price as a Double
            ' and the count as a Long.
            Assert.Equal(New Object() {25.5, 3L}, lm.GetFields(cmd, {"price", "count"}))
        End Using
    End Sub

    ' A page of a table starts at a record and holds at most the records asked for, 0 meaning all.
    <Fact>
    Public Sub PagedTableStartsAtTheRecordGiven()
        NewDatabase()
        AddProduct("A-1", "Ручка", 10, 7)
        AddProduct("B-2", "Тетрадь", 25, 3)
        AddProduct("C-3", "Линейка", 5, 4)
        Using lm As New LiteManager
            ' GetTable(sql, 1, 1) skips one record and takes one. In article order, A-1, B-2, C-3
            ' give just "B-2".
            Assert.Equal("B-2", Assert.Single(lm.GetTable("SELECT article FROM products ORDER BY article", 1, 1).Rows.Cast(Of DataRow))(0))
            ' A size of 0 takes every record from the start: "B-2" and "C-3".
            Dim page As DataTable = lm.GetTable(New OleDb.OleDbCommand("SELECT article FROM products ORDER BY article"), 1, 0)
            Assert.Equal({"B-2", "C-3"}, page.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
        End Using
    End Sub

    ' No row gives Nothing; a failed statement or a missing database throws an Exception that
    ' holds the provider's.
    <Fact>
    Public Sub MissingRowsAndFailuresAreReported()
        NewDatabase()
        Using lm As New LiteManager
            ' Over an empty table, every reader returns Nothing instead of throwing.
            Assert.Null(lm.GetRow("SELECT * FROM products"))
            Assert.Null(lm.GetFields("SELECT * FROM products", {"article"}))
            Assert.Null(lm.GetField("SELECT * FROM products", "article"))
            Assert.Null(lm.GetField(New OleDb.OleDbCommand("SELECT * FROM products"), "article"))
            Assert.Null(lm.ExecuteScalar("SELECT article FROM products"))
            ' The provider's error over a missing table is wrapped as the InnerException of a
            ' plain Exception.
            Assert.NotNull(Assert.Throws(Of Exception)(Sub() lm.GetTable("SELECT * FROM nowhere")).InnerException)
        End Using
        ' FailIfMissing makes the missing file an error when the connection opens, not a new empty
        ' database.
        Using lm As New LiteManager("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=/nowhere/data.mdb;")
            Assert.Throws(Of Exception)(Sub() lm.GetRecordCount("SELECT * FROM users"))
        End Using
    End Sub

End Class
End Namespace
