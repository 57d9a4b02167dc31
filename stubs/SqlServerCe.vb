' Stand-in for System.Data.SqlServerCe (SQL Server Compact), which runs on Windows only.
' It hands the work to SQLite through Mono.Data.Sqlite, with only the members that eazyWallet
' and its table adapters call. A password in the connection string is accepted and not
' enforced: the SQLite file is not encrypted.
Imports System.ComponentModel
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeConnection
        Inherits Component

        Friend ReadOnly sqlite As New SqliteConnection()
        Private text As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        'The Data Source is written as on the device: a folder, maybe a file: URI taken from an
        'assembly's CodeBase, then "\eazyWallet.sdf". A file that isn't there is not created.
        Public Property ConnectionString() As String
            Get
                Return text
            End Get
            Set(ByVal value As String)
                text = value
                Dim settings As New DbConnectionStringBuilder()
                settings.ConnectionString = value
                Dim file As String = settings("Data Source").ToString().Replace("\", "/")
                If file.StartsWith("file:") Then file = Uri.UnescapeDataString(file.Substring(5))
                sqlite.ConnectionString = "Data Source=" & file & ";FailIfMissing=True"
            End Set
        End Property

        Public ReadOnly Property State() As ConnectionState
            Get
                Return sqlite.State
            End Get
        End Property

        Public Sub Open()
            Try
                sqlite.Open()
            Catch ex As SqliteException
                Throw New SqlCeException(ex.Message, ex)
            End Try
        End Sub

        Public Sub Close()
            sqlite.Close()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then sqlite.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class SqlCeCommand
        Inherits Component

        Public Property CommandText As String
        ''' <summary>
        ''' CommandType is never read: every command runs as text, whereas SQL Server Compact can
        ''' also run TableDirect commands that name a table.
        ''' </summary>
        Public Property CommandType As CommandType = CommandType.Text
        Public Property Connection As SqlCeConnection
        Public ReadOnly Property Parameters As New SqlCeParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(ByVal commandText As String, ByVal connection As SqlCeConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        'The same statement and parameters as a command on the connection's SQLite file.
        Friend Shared Function ToSqlite(ByVal command As SqlCeCommand) As SqliteCommand
            If command Is Nothing Then Return Nothing
            Dim result As New SqliteCommand(command.CommandText, command.Connection.sqlite)
            For Each p As SqlCeParameter In command.Parameters
                ' Only the name, value and source column and version are copied. DbType and
                ' IsNullable are dropped, whereas SQL Server Compact uses DbType to type the
                ' parameter.
                Dim q As New SqliteParameter(p.ParameterName, If(p.Value, DBNull.Value))
                q.SourceColumn = p.SourceColumn
                q.SourceVersion = p.SourceVersion
                result.Parameters.Add(q)
            Next
            Return result
        End Function

        Public Function ExecuteReader() As SqlCeDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        'The rows are read at once, so a reader that is left open holds no lock on the file.
        Public Function ExecuteReader(ByVal behavior As CommandBehavior) As SqlCeDataReader
            ' The behavior argument is ignored here. SQL Server Compact honors flags such as
            ' CloseConnection, which closes the connection when the reader is closed.
            Dim rows As New DataTable()
            Run(Function(command) New SqliteDataAdapter(command).Fill(rows))
            Return New SqlCeDataReader(rows)
        End Function

        Public Function ExecuteScalar() As Object
            Return Run(Function(command) command.ExecuteScalar())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Run(Function(command) command.ExecuteNonQuery())
        End Function

        Private Function Run(ByVal work As Func(Of SqliteCommand, Object)) As Object
            Using command As SqliteCommand = ToSqlite(Me)
                Try
                    Return work(command)
                Catch ex As SqliteException
                    Throw New SqlCeException(ex.Message, ex)
                End Try
            End Using
        End Function
    End Class

    Public Class SqlCeParameterCollection
        Inherits List(Of SqlCeParameter)

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As SqlCeParameter
            Dim parameter As New SqlCeParameter With {.ParameterName = parameterName, .Value = value}
            Add(parameter)
            Return parameter
        End Function
    End Class

    Public Class SqlCeParameter
        Public Property ParameterName As String
        Public Property DbType As DbType
        Public Property IsNullable As Boolean
        Public Property SourceColumn As String
        Public Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Property Value As Object
    End Class

    Public Class SqlCeDataReader
        Private ReadOnly rows As DataTable
        Private position As Integer = -1

        Friend Sub New(ByVal rows As DataTable)
            Me.rows = rows
        End Sub

        Public Function Read() As Boolean
            position += 1
            Return position < rows.Rows.Count
        End Function

        Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return rows.Rows(position)(ordinal)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return rows.Rows(position)(name)
            End Get
        End Property

        Public Sub Close()
            ' Close only moves past the last row so that Read returns False; the table of rows
            ' stays in memory.
            position = rows.Rows.Count
        End Sub
    End Class

    'Fills tables and writes their changed rows through SQLite's own data adapter.
    Public Class SqlCeDataAdapter
        Inherits Component

        Private ReadOnly sqlite As New SqliteDataAdapter()
        Public Property SelectCommand As SqlCeCommand
        Public Property InsertCommand As SqlCeCommand
        Public Property UpdateCommand As SqlCeCommand
        Public Property DeleteCommand As SqlCeCommand

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommand As SqlCeCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public ReadOnly Property TableMappings() As DataTableMappingCollection
            Get
                Return sqlite.TableMappings
            End Get
        End Property

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Return Run(Function() sqlite.Fill(dataTable))
        End Function

        Public Function Update(ByVal dataTable As DataTable) As Integer
            Return Run(Function() sqlite.Update(dataTable))
        End Function

        Public Function Update(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Run(Function() sqlite.Update(dataSet, srcTable))
        End Function

        Public Function Update(ByVal dataRows() As DataRow) As Integer
            Return Run(Function() sqlite.Update(dataRows))
        End Function

        Private Function Run(ByVal work As Func(Of Integer)) As Integer
            sqlite.SelectCommand = SqlCeCommand.ToSqlite(SelectCommand)
            sqlite.InsertCommand = SqlCeCommand.ToSqlite(InsertCommand)
            sqlite.UpdateCommand = SqlCeCommand.ToSqlite(UpdateCommand)
            sqlite.DeleteCommand = SqlCeCommand.ToSqlite(DeleteCommand)
            Try
                Return work()
            Catch ex As SqliteException
                Throw New SqlCeException(ex.Message, ex)
            End Try
        End Function
    End Class

    Public Class SqlCeException
        Inherits DbException

        Friend Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
    End Class

End Namespace
