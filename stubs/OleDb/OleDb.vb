' Stand-in for the Jet OLE DB provider (System.Data.OleDb), written for these sample programs.
' The data lives in a SQLite file through Mono.Data.Sqlite; global types take precedence over Imports System.Data.OleDb.
Imports Mono.Data.Sqlite

Public Class OleDbConnection
    Inherits DbConnection
    Friend ReadOnly Db As New SqliteConnection()
    Private m_cs As String = ""

    Public Overrides Property ConnectionString As String
        Get
            Return m_cs
        End Get
        Set(value As String)
            m_cs = value
            ' Only the Data Source keyword is read. Provider and every other keyword are ignored
            ' here, whereas the real OleDbConnection needs a Provider keyword to open.
            Dim b As New DbConnectionStringBuilder() With {.ConnectionString = value}
            Dim file = CStr(b("Data Source"))
            Db.ConnectionString = New SqliteConnectionStringBuilder() With {
                .DataSource = file.Replace("\"c, IO.Path.DirectorySeparatorChar), .FailIfMissing = True}.ToString()
        End Set
    End Property
    Public Overrides ReadOnly Property Database As String = ""
    Public Overrides ReadOnly Property DataSource As String
        Get
            Return Db.DataSource
        End Get
    End Property
    Public Overrides ReadOnly Property ServerVersion As String
        Get
            Return Db.ServerVersion
        End Get
    End Property
    Public Overrides ReadOnly Property State As ConnectionState
        Get
            Return Db.State
        End Get
    End Property
    Public Overrides Sub Open()
        Db.Open()
    End Sub
    Public Overrides Sub Close()
        Db.Close()
    End Sub
    Public Overrides Sub ChangeDatabase(databaseName As String)
        Db.ChangeDatabase(databaseName)
    End Sub
    Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
        Return Db.BeginTransaction(isolationLevel)
    End Function
    Protected Overrides Function CreateDbCommand() As DbCommand
        Return New OleDbCommand("", Me)
    End Function
End Class

Public Class OleDbCommand
    Inherits DbCommand
    Friend ReadOnly Cmd As New SqliteCommand()
    Private m_conn As DbConnection
    Public Shadows ReadOnly Property Parameters As OleDbParameterCollection

    Public Sub New(cmdText As String, connection As DbConnection)
        Parameters = New OleDbParameterCollection(Cmd.Parameters)
        CommandText = cmdText
        DbConnection = connection
    End Sub
    ' SQLite names Jet's @@IDENTITY last_insert_rowid(); both give the last id assigned on this connection.
    Public Overrides Property CommandText As String
        Get
            Return Cmd.CommandText
        End Get
        Set(value As String)
            Cmd.CommandText = value.Replace("@@IDENTITY", "last_insert_rowid()")
        End Set
    End Property
    ''' <summary>
    ''' CommandTimeout and CommandType are only stored and never reach the SQLite command. So a
    ''' timeout or a stored-procedure command type has no effect here, unlike OleDbCommand, which
    ''' applies both when it runs.
    ''' </summary>
    Public Overrides Property CommandTimeout As Integer = 30
    Public Overrides Property CommandType As CommandType = CommandType.Text
    Public Overrides Property DesignTimeVisible As Boolean
    Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both
    Protected Overrides Property DbConnection As DbConnection
        Get
            Return m_conn
        End Get
        Set(value As DbConnection)
            m_conn = value
            Cmd.Connection = DirectCast(value, OleDbConnection)?.Db
        End Set
    End Property
    Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
        Get
            Return Cmd.Parameters
        End Get
    End Property
    Protected Overrides Property DbTransaction As DbTransaction
        Get
            Return Cmd.Transaction
        End Get
        Set(value As DbTransaction)
            Cmd.Transaction = DirectCast(value, SqliteTransaction)
        End Set
    End Property
    Public Overrides Sub Cancel()
        Cmd.Cancel()
    End Sub
    Public Overrides Sub Prepare()
        Cmd.Prepare()
    End Sub
    Protected Overrides Function CreateDbParameter() As DbParameter
        Return Cmd.CreateParameter()
    End Function
    Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
        Return Cmd.ExecuteReader(behavior)
    End Function
    Public Overrides Function ExecuteNonQuery() As Integer
        Return Cmd.ExecuteNonQuery()
    End Function
    Public Overrides Function ExecuteScalar() As Object
        Return Cmd.ExecuteScalar()
    End Function
End Class

Public Class OleDbParameterCollection
    Private ReadOnly m_list As SqliteParameterCollection
    Friend Sub New(list As SqliteParameterCollection)
        m_list = list
    End Sub
    ' OleDb binds by position, so the name is dropped; SQLite types each value itself, so type and size are not needed.
    Public Function Add(name As String, type As OleDb.OleDbType, size As Integer, sourceColumn As String) As DbParameter
        Dim p As New SqliteParameter() With {.SourceColumn = sourceColumn}
        m_list.Add(p)
        Return p
    End Function
End Class

Public Class OleDbDataAdapter
    Inherits DbDataAdapter
    Public Event RowUpdated As OleDbRowUpdatedEventHandler

    Public Sub New(selectCommand As OleDbCommand)
        Me.SelectCommand = selectCommand
    End Sub
    Protected Overrides Function CreateRowUpdatedEvent(dataRow As DataRow, command As IDbCommand,
            statementType As StatementType, tableMapping As DataTableMapping) As RowUpdatedEventArgs
        Return New OleDbRowUpdatedEventArgs(dataRow, command, statementType, tableMapping)
    End Function
    Protected Overrides Sub OnRowUpdated(value As RowUpdatedEventArgs)
        RaiseEvent RowUpdated(Me, DirectCast(value, OleDbRowUpdatedEventArgs))
    End Sub
End Class

Public Delegate Sub OleDbRowUpdatedEventHandler(sender As Object, e As OleDbRowUpdatedEventArgs)

Public Class OleDbRowUpdatedEventArgs
    Inherits RowUpdatedEventArgs
    Public Sub New(dataRow As DataRow, command As IDbCommand, statementType As StatementType, tableMapping As DataTableMapping)
        MyBase.New(dataRow, command, statementType, tableMapping)
    End Sub
    Public Shadows ReadOnly Property Command As OleDbCommand
        Get
            Return DirectCast(MyBase.Command, OleDbCommand)
        End Get
    End Property
End Class
