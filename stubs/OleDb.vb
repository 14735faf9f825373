' Stand-in for the Jet OLE DB provider (Microsoft.Jet.OLEDB.4.0 through System.Data.OleDb), which
' Mono does not have. It holds only the members that MyShop calls and hands the work on to SQLite
' through Mono.Data.Sqlite: the Data Source of the connection string (data.mdb) is opened as an
' SQLite database, built from src/schema.sql. The program's Jet SQL is taken as written: ? bound
' by position, [names], SELECT TOP n, DateDiff('y', a, b) and LIKE with any case of any letter.
' Types defined here win over those of the same name in System.Data.dll, so the forms reach them
' with no change.
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

Public Enum OleDbType
    [Integer] = 3
    [Double] = 5
    Currency = 6
    [Date] = 7
    WChar = 130
    VarChar = 200
    VarWChar = 202
End Enum

Public Class OleDbConnection
    Friend ReadOnly Sqlite As SqliteConnection

    Shared Sub New()
        SqliteFunction.RegisterFunction(GetType(DateDiffFunction))
        SqliteFunction.RegisterFunction(GetType(LikeFunction))
    End Sub

    Public Sub New(ByVal connectionString As String)
        Dim jet As New DbConnectionStringBuilder With {.ConnectionString = connectionString}
        ' As with Jet, a missing database file is an error, not a new empty database.
        Dim sqliteString As New SqliteConnectionStringBuilder With {.DataSource = CStr(jet("Data Source")), .FailIfMissing = True}
        Sqlite = New SqliteConnection(sqliteString.ToString)
    End Sub

    Public ReadOnly Property State() As ConnectionState
        Get
            Return Sqlite.State
        End Get
    End Property

    Public Sub Open()
        Sqlite.Open()
    End Sub

    Public Sub Close()
        Sqlite.Close()
    End Sub
End Class

Public Class OleDbCommand
    Public Property CommandText As String
    Public Property Connection As OleDbConnection
    Public ReadOnly Property Parameters As New OleDbParameterCollection

    Public Sub New(ByVal commandText As String)
        Me.CommandText = commandText
    End Sub

    Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
        Me.CommandText = commandText
        Me.Connection = connection
    End Sub

    Public Function ExecuteNonQuery() As Integer
        Using cmd As SqliteCommand = ToSqlite()
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Public Function ExecuteScalar() As Object
        Using cmd As SqliteCommand = ToSqlite()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' The same command for SQLite: Jet's SELECT TOP n becomes LIMIT n at its end, and the
    ''' parameters are bound by position with their values as Jet takes them.
    ''' </summary>
    Friend Function ToSqlite() As SqliteCommand
        Dim sql As String = Regex.Replace(CommandText, "^(\s*SELECT\s+)TOP\s+(\d+)\s+(.*)$", "$1$3 LIMIT $2", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        Dim cmd As New SqliteCommand(sql, Connection.Sqlite)
        For Each p As OleDbParameter In Parameters
            cmd.Parameters.Add(New SqliteParameter With {.Value = p.JetValue()})
        Next
        Return cmd
    End Function
End Class

Public Class OleDbParameter
    Public Property Value As Object
    Private ReadOnly _Type As OleDbType?

    Public Sub New(ByVal name As String, ByVal type As OleDbType)
        _Type = type
    End Sub

    Public Sub New(ByVal name As String, ByVal value As Object)
        Me.Value = value
    End Sub

    ''' <summary>
    ''' The value converted to the parameter's type, as Jet does: the text "5" for an Integer is 5.
    ''' </summary>
    Friend Function JetValue() As Object
        If Not _Type.HasValue OrElse Value Is Nothing OrElse Value Is DBNull.Value Then Return Value
        Select Case _Type.Value
            Case OleDbType.Integer : Return CInt(Value)
            Case OleDbType.Double : Return CDbl(Value)
            Case OleDbType.Currency : Return CDec(Value)
            Case OleDbType.Date : Return CDate(Value)
            Case Else : Return CStr(Value)
        End Select
    End Function
End Class

Public Class OleDbParameterCollection
    Inherits List(Of OleDbParameter)

    Public Overloads Function Add(ByVal name As String, ByVal type As OleDbType) As OleDbParameter
        Dim p As New OleDbParameter(name, type)
        Add(p)
        Return p
    End Function

    Public Function AddWithValue(ByVal name As String, ByVal value As Object) As OleDbParameter
        Dim p As New OleDbParameter(name, value)
        Add(p)
        Return p
    End Function
End Class

Public Class OleDbDataAdapter
    Inherits DbDataAdapter

    Public Sub New(ByVal command As OleDbCommand)
        SelectCommand = command.ToSqlite()
    End Sub

    Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
        Me.New(New OleDbCommand(commandText, connection))
    End Sub
End Class

''' <summary>
''' Jet's DateDiff for the interval that the program asks for, 'y' (day of the year): the number
''' of whole days from the date of a to the date of b, whatever their times.
''' </summary>
<SqliteFunction(Name:="DateDiff", Arguments:=3, FuncType:=FunctionType.Scalar)>
Public Class DateDiffFunction
    Inherits SqliteFunction

    Public Overrides Function Invoke(ByVal args() As Object) As Object
        Return (SqliteConvert.ToDateTime(CStr(args(2))).Date - SqliteConvert.ToDateTime(CStr(args(1))).Date).Days
    End Function
End Class

''' <summary>
''' Jet's LIKE, which, unlike SQLite's, ignores the case of every letter, Cyrillic too: "x LIKE p"
''' is like(p, x), with % for any text and _ for any one character.
''' </summary>
<SqliteFunction(Name:="like", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class LikeFunction
    Inherits SqliteFunction

    Public Overrides Function Invoke(ByVal args() As Object) As Object
        If args(1) Is DBNull.Value Then Return DBNull.Value
        Dim pattern As String = "^" & Regex.Escape(CStr(args(0))).Replace("%", ".*").Replace("_", ".") & "$"
        Return Regex.IsMatch(CStr(args(1)), pattern, RegexOptions.IgnoreCase Or RegexOptions.Singleline)
    End Function
End Class

End Namespace
