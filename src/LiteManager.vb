' Wraps OLE DB database access in one class: every method that touches the database opens its own
' connection from the stored connection string, runs one query or command, closes the connection
' in a Finally block, and then rethrows any failure as a plain Exception that keeps the original
' message and carries the original error as InnerException. Most operations come in pairs, one
' taking raw SQL text and one taking a prepared OleDbCommand whose Connection is replaced by the
' fresh connection. GetField and GetFields build on GetRow, which keeps only the first row of a
' result. No connection outlives a call, so an instance holds only the connection string and can
' be reused across calls.
Imports System.Data.OleDb

Namespace MyShop
''' <summary>
''' Имеет интерфейс Dispose() для импорта с выходом за зону видимости при вызаимодействии с базой данных
''' </summary>
''' <remarks></remarks>
Public Class LiteManager
    Implements IDisposable

    ' Это необходимо для обнаружения излишних вызовов.
    Private disposedValue As Boolean = False        ' Для обнаружения излишних вызовов

    ''' <summary>
    ''' Copies the shared __ConnectionString at the moment the instance is created, so a later
    ''' change to that shared value does not reach instances that already exist; the string
    ''' constructor and the ConnectionString setter replace the copy.
    ''' </summary>
    Private _ConnectionString As String = __ConnectionString

    ''' <summary>
    ''' Each call builds its connection from the current value, so changing it between calls
    ''' switches the database for the next call only.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return Me._ConnectionString
        End Get
        Set(ByVal value As String)
            Me._ConnectionString = value
        End Set
    End Property

    Sub New()
    End Sub
    ''' <summary>
    ''' Lets a caller point one instance at another database without touching the shared string.
    ''' </summary>
    Sub New(ByVal ConnString As String)
        Me._ConnectionString = ConnString
    End Sub

    ''' <summary>
    ''' Connections are opened and closed inside each call, so there is nothing left to release here
    ''' and Dispose only suppresses finalization; a Using block around an instance ends nothing
    ''' else.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        GC.SuppressFinalize(Me) ' Этот код добавлен редактором Visual Basic, чтобы корректно реализовать шаблон высвобождаемого класса.
    End Sub

    ''' <summary>
    ''' Возвращает таблицу, выполняя указанный запрос
    ''' </summary>
    ''' <param name="strSQL"></param>
    ''' <returns>DataTable</returns>
    Public Function GetTable(ByVal strSQL As String) As DataTable
        ' The error is captured in Catch rather than thrown, so the Finally closes the connection
        ' first and the wrapped rethrow happens after the Try; callers that need the original
        ' exception type must read InnerException.
        Dim Connection As New System.Data.OleDb.OleDbConnection(Me._ConnectionString)
        Dim DataTable As New DataTable
        Dim _exception As Exception = Nothing
        Try
            Connection.Open()
            Dim DataAdapter = New OleDb.OleDbDataAdapter(strSQL, Connection)
            DataAdapter.Fill(DataTable)
        Catch ex As Exception
            _exception = ex
        Finally
            ' Open can fail and leave the connection Closed, so Close is only called when the
            ' connection actually reached the Open state.
            If Connection.State = ConnectionState.Open Then
                Connection.Close()
            End If
        End Try
        If _exception IsNot Nothing Then
            Throw New Exception(_exception.Message, _exception)
        End If
        Return DataTable
    End Function

    Public Function GetTable(ByVal Command As System.Data.OleDb.OleDbCommand) As DataTable
        Dim Connection As New System.Data.OleDb.OleDbConnection(Me._ConnectionString)
        Dim DataTable As New DataTable
        Dim _exception As Exception = Nothing
        Try
            Connection.Open()
            ' The caller's command is bound to this call's connection, which is closed before
            ' returning; because each call reassigns Connection, the same command object can be
            ' passed again later.
            Command.Connection = Connection
            Dim DataAdapter = New OleDb.OleDbDataAdapter(Command)
            DataAdapter.Fill(DataTable)
        Catch ex As Exception
            _exception = ex
        Finally
            If Connection.State = ConnectionState.Open Then
                Connection.Close()
            End If
        End Try
        If _exception IsNot Nothing Then
            Throw New Exception(_exception.Message, _exception)
        End If
        Return DataTable
    End Function

    ''' <summary>
    ''' CurrentPage is handed straight to Fill as the zero-based index of the first record, not
    ''' multiplied by the page size: CurrentPage 20 with PageCountPerList 10 returns records 20
    ''' through 29.
    ''' </summary>
    Public Function GetTable(ByVal strSQL As String, ByVal CurrentPage As Integer, ByVal PageCountPerList As Integer) As DataTable
        Dim Connection As New System.Data.OleDb.OleDbConnection(Me._ConnectionString)
        Dim DataTable As New DataTable
        Dim _exception As Exception = Nothing
        Try
            Connection.Open()
            Dim Command As New OleDb.OleDbCommand(strSQL, Connection)
            Dim DataAdapter As New OleDb.OleDbDataAdapter(Command)
            Dim DataSet As New DataSet("DefaultTable")
            ' Fill still reads the skipped records from the provider and discards them, so a large
            ' offset costs about as much as reading from the start.
            DataAdapter.Fill(DataSet, CurrentPage, PageCountPerList, "DefaultTable")
            ' The rows are loaded into a table named DefaultTable inside the DataSet, and that
            ' table replaces the empty one created above.
            DataTable = DataSet.Tables("DefaultTable")
        Catch ex As Exception
            _exception = ex
        Finally
            If Connection.State = ConnectionState.Open Then
                Connection.Close()
            End If
        End Try
        If _exception IsNot Nothing Then
            Throw New Exception(_exception.Message, _exception)
        End If
        Return DataTable
    End Function

    Public Function GetTable(ByVal Command As System.Data.OleDb.OleDbCommand, ByVal CurrentPage As Integer, ByVal PageCountPerList As Integer) As DataTable
        Dim Connection As New System.Data.OleDb.OleDbConnection(Me._ConnectionString)
        Dim DataTable As New DataTable
        Dim _exception As Exception = Nothing
        Try
            Connection.Open()
            Command.Connection = Connection
            Dim DataAdapter As New OleDb.OleDbDataAdapter(Command)
            Dim DataSet As New DataSet("DefaultTable")
            ' Same offset rule as the SQL overload: PageCountPerList records starting at
            ' zero-based record CurrentPage.
            DataAdapter.Fill(DataSet, CurrentPage, PageCountPerList, "DefaultTable")
            DataTable = DataSet.Tables("DefaultTable")
        Catch ex As Exception
            _exception = ex
        Finally
            If Connection.State = ConnectionState.Open Then
                Connection.Close()
            End If
        End Try
        If _exception IsNot Nothing Then
            Throw New Exception(_exception.Message, _exception)
        End If
        Return DataTable
    End Function

    ''' <summary>
    ''' Выполняется SQL-запрос. Если запрос не содержит записей, возвращается Nothing
    ''' </summary>
    ''' <param name="strSQL"></param>
    ''' <returns>DataRow</returns>
    ''' <remarks></remarks>
    Public Function GetRow(ByVal strSQL As String) As DataRow
        ' The whole result is filled into a table and only the first row is kept, so a query
        ' matching many rows still loads all of them.
        Dim Connection As New System.Data.OleDb.OleDbConnection(Me._ConnectionString)
        Dim DataRow As DataRow = Nothing
        Dim _exception As Exception = Nothing
        Try
            Connection.Open()
            Dim DataAdapter = New OleDb.OleDbDataAdapter(strSQL, Connection)
            Dim DataTable As New DataTable
            DataAdapter.Fill(DataTable)
            If DataTable Is Nothing OrElse DataTable.Rows.Count = 0 Then
                ' Returning from inside Try still runs the Finally, so the connection is closed
                ' and the caller gets Nothing for an empty result.
                Return Nothing
            End If
            ' The row stays attached to its DataTable, so its columns can still be read by name
            ' after this method returns.
            DataRow = DataTable.Rows(0)
        Catch ex As Exception
            _exception = ex
        Finally
            If Connection.State = ConnectionState.Open Then
                Connection.Close()
            End If
        End Try
        If _exception IsNot Nothing Then
            Throw New Exception(_exception.Message, _exception)
        End If
        Return DataRow
    End Function

    Public Function GetRow(ByVal Command As System.Data.OleDb.OleDbCommand) As DataRow
        Dim Connection As New System.Data.OleDb.OleDbConnection(Me._ConnectionString)
        Dim DataRow As DataRow = Nothing
        Dim _exception As Exception = Nothing
        Try
            Connection.Open()
            ' As in GetTable, the command's Connection is overwritten with this call's connection
            ' and left pointing at a closed connection afterwards.
            Command.Connection = Connection
            Dim DataAdapter = New OleDb.OleDbDataAdapter(Command)
            Dim DataTable As New DataTable
            DataAdapter.Fill(DataTable)
            If DataTable Is Nothing OrElse DataTable.Rows.Count = 0 Then
                Return Nothing
            End If
            DataRow = DataTable.Rows(0)
        Catch ex As Exception
            _exception = ex
        Finally
            If Connection.State = ConnectionState.Open Then
                Connection.Close()
            End If
        End Try
        If _exception IsNot Nothing Then
            Throw New Exception(_exception.Message, _exception)
        End If
        Return DataRow
    End Function

    ''' <summary>
    ''' Выполняет SQL-запрос, не требующий возврата результата. Например, DELETE ...
    ''' </summary>
    ''' <param name="strSQL"></param>
    ''' <remarks></remarks>
    Public Sub ExecuteNonQuery(ByVal strSQL As String)
        Dim Connection As New System.Data.OleDb.OleDbConnection(Me._ConnectionString)
        Dim _exception As Exception = Nothing
        Try
            Connection.Open()
            Dim Command As New OleDb.OleDbCommand(strSQL, Connection)
            ' The affected-row count from ExecuteNonQuery is discarded, so a caller cannot tell
            ' whether an UPDATE or DELETE matched any rows.
            Command.ExecuteNonQuery()
        Catch ex As Exception
            _exception = ex
        Finally
            If Connection.State = ConnectionState.Open Then
                Connection.Close()
            End If
        End Try
        If _exception IsNot Nothing Then
            Throw New Exception(_exception.Message, _exception)
        End If
    End Sub

    Public Sub ExecuteNonQuery(ByVal Command As System.Data.OleDb.OleDbCommand)
        Dim Connection As New System.Data.OleDb.OleDbConnection(Me._ConnectionString)
        Dim _exception As Exception = Nothing
        Try
            Connection.Open()
            Command.Connection = Connection
            Command.ExecuteNonQuery()
        Catch ex As Exception
            _exception = ex
        Finally
            If Connection.State = ConnectionState.Open Then
                Connection.Close()
            End If
        End Try
        If _exception IsNot Nothing Then
            Throw New Exception(_exception.Message, _exception)
        End If
    End Sub

    ''' <summary>
    ''' Выполняется запрос, но возвращает только первую строку, чаще всего это Count(*)
    ''' </summary>
    ''' <param name="strSQL"></param>
    ''' <returns>Nothing or Object</returns>
    ''' <remarks></remarks>
    Public Function ExecuteScalar(ByVal strSQL As String) As Object
        ' Returns the first column of the first row; the result is Nothing when the query yields
        ' no rows and DBNull when that value is null, so callers must check both before
        ' converting.
        Dim Connection As New System.Data.OleDb.OleDbConnection(Me._ConnectionString)
        Dim _exception As Exception = Nothing
        Try
            Connection.Open()
            Dim Command As New OleDbCommand(strSQL, Connection)
            ' The value is taken before the Finally closes the connection, and is then returned to
            ' the caller.
            Return Command.ExecuteScalar
        Catch ex As Exception
            _exception = ex
        Finally
            If Connection.State = ConnectionState.Open Then
                Connection.Close()
            End If
        End Try
        If _exception IsNot Nothing Then
            Throw New Exception(_exception.Message, _exception)
        End If
        Return Nothing
    End Function

    Public Function ExecuteScalar(ByVal Command As System.Data.OleDb.OleDbCommand) As Object
        Dim Connection As New System.Data.OleDb.OleDbConnection(Me._ConnectionString)
        Dim _exception As Exception = Nothing
        Try
            Connection.Open()
            Command.Connection = Connection
            Return Command.ExecuteScalar
        Catch ex As Exception
            _exception = ex
        Finally
            If Connection.State = ConnectionState.Open Then
                Connection.Close()
            End If
        End Try
        If _exception IsNot Nothing Then
            Throw New Exception(_exception.Message, _exception)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Возвращает количество найденных строк. Возвращает -1, если произошла ошибка
    ''' </summary>
    ''' <param name="strSQL"></param>
    ''' <returns>Integer (on error -1)</returns>
    ''' <remarks></remarks>
    Public Function GetRecordCount(ByVal strSQL As String) As Integer
        ' Counts by filling a DataTable and reading Rows.Count, so every matching row is loaded
        ' into memory; a query that returns 3 rows yields 3.
        Dim Connection As New System.Data.OleDb.OleDbConnection(Me._ConnectionString)
        Dim DataTable As New DataTable
        Dim RecordCount As Integer = 0
        Dim _exception As Exception = Nothing
        Try
            Connection.Open()
            Dim DataAdapter As New OleDb.OleDbDataAdapter(strSQL, Connection)
            DataAdapter.Fill(DataTable)
            RecordCount = DataTable.Rows.Count
        Catch ex As Exception
            _exception = ex
            RecordCount = -1
        Finally
            If Connection.State = ConnectionState.Open Then
                Connection.Close()
            End If
        End Try
        If _exception IsNot Nothing Then
            Throw New Exception(_exception.Message, _exception)
        End If
        ' Reached only when the fill succeeded, since a captured error is thrown just above.
        Return RecordCount
    End Function

    ''' <summary>
    ''' Same counting as the SQL overload, using the caller's command bound to a fresh connection.
    ''' </summary>
    Public Function GetRecordCount(ByVal Command As System.Data.OleDb.OleDbCommand) As Integer
        Dim Connection As New System.Data.OleDb.OleDbConnection(Me._ConnectionString)
        Dim DataTable As New DataTable
        Dim RecordCount As Integer = 0
        Dim _exception As Exception = Nothing
        Try
            Connection.Open()
            Command.Connection = Connection
            Dim DataAdapter As New OleDb.OleDbDataAdapter(Command)
            DataAdapter.Fill(DataTable)
            RecordCount = DataTable.Rows.Count
        Catch ex As Exception
            _exception = ex
            RecordCount = -1
        Finally
            If Connection.State = ConnectionState.Open Then
                Connection.Close()
            End If
        End Try
        If _exception IsNot Nothing Then
            Throw New Exception(_exception.Message, _exception)
        End If
        Return RecordCount
    End Function

    ''' <summary>
    ''' Вернуть значение поля из результата выполнения запроса, содержащего только 1 строку.
    ''' Чаще всего это выборка по уникальному идентификатору
    ''' </summary>
    ''' <param name="Sql"></param>
    ''' <param name="FieldName"></param>
    ''' <returns>Object</returns>
    ''' <remarks></remarks>
    Public Function GetField(ByVal Sql As String, ByVal FieldName As String) As Object
        Dim dr As DataRow = Me.GetRow(Sql)
        ' Nothing when no row matched. The field is looked up by column name, and a name not in
        ' the result raises an ArgumentException.
        If dr Is Nothing Then Return Nothing
        ' This lookup runs outside GetRow's Try block, so a bad column name reaches the caller as
        ' the raw ArgumentException, not the wrapped Exception; a null column value comes back as
        ' DBNull.
        Return dr(FieldName)
    End Function

    Public Function GetField(ByVal Cmd As OleDb.OleDbCommand, ByVal FieldName As String) As Object
        Dim dr As DataRow = Me.GetRow(Cmd)
        If dr Is Nothing Then Return Nothing
        Return dr(FieldName)
    End Function

    ''' <summary>
    ''' Вернуть значение поля из результата выполнения запроса, содержащего только 1 строку.
    ''' Чаще всего это выборка по уникальному идентификатору
    ''' </summary>
    ''' <param name="Sql">string</param>
    ''' <param name="FieldsName">Array of string</param>
    ''' <returns>Array of Object</returns>
    ''' <remarks></remarks>
    Public Function GetFields(ByVal Sql As String, ByVal FieldsName() As String) As Object()
        ' Values come back in the order of FieldsName: names {"a", "b"} yield the value of a, then
        ' the value of b; an empty name array gives an empty array, while no matching row gives
        ' Nothing.
        Dim dr As DataRow = Me.GetRow(Sql)
        If dr Is Nothing Then Return Nothing
        Dim Result As New ArrayList
        For i As Integer = 0 To FieldsName.Length - 1
            Result.Add(dr(FieldsName(i)))
        Next
        Return Result.ToArray
    End Function

    Public Function GetFields(ByVal Cmd As OleDb.OleDbCommand, ByVal FieldsName() As String) As Object()
        ' Same as the SQL overload; column lookups run outside GetRow's error wrapping.
        Dim dr As DataRow = Me.GetRow(Cmd)
        If dr Is Nothing Then Return Nothing
        Dim Result As New ArrayList
        For i As Integer = 0 To FieldsName.Length - 1
            Result.Add(dr(FieldsName(i)))
        Next
        Return Result.ToArray
    End Function

End Class
End Namespace
