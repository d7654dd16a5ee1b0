' Stand-in for System.Data.OleDb as the program uses it: the Microsoft Jet 4.0 OLE DB provider
' reading and writing Access .mdb files. Jet is not on this machine, so these classes hand the work
' to SQLite through Mono.Data.Sqlite, and the .mdb files are SQLite databases (the build makes
' WPControl.Mdb and WPBaseData.mdb from src/Data/*.sql). Only the members the program calls are
' here. Jet's SQL and its dates are translated in Jet.vb.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>The parameter types the program names.</summary>
    Public Enum OleDbType
        [Date] = 7
        LongVarWChar = 203
    End Enum

    Public Class OleDbParameter
        ''' <summary>Nothing when the type comes from the value (AddWithValue).</summary>
        Friend ReadOnly Type As OleDbType?
        Public Property Value As Object

        Friend Sub New(type As OleDbType?, value As Object)
            Me.Type = type
            Me.Value = value
        End Sub
    End Class

    ''' <summary>Jet binds parameters by position; their names are labels only.</summary>
    Public Class OleDbParameterCollection
        Friend ReadOnly Items As New List(Of OleDbParameter)

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Items.Add(New OleDbParameter(Nothing, value))
            Return Items(Items.Count - 1)
        End Function

        Public Function Add(parameterName As String, oleDbType As OleDbType) As OleDbParameter
            Items.Add(New OleDbParameter(oleDbType, Nothing))
            Return Items(Items.Count - 1)
        End Function
    End Class

    Public Class OleDbConnection
        Friend ReadOnly File As String
        Friend Db As SqliteConnection
        ''' <summary>The tables whose column types are kept on this connection (Jet.KeepTypes).</summary>
        Friend ReadOnly Kept As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        ''' <summary>The transaction begun on this connection and not yet committed or rolled back.</summary>
        Friend Pending As OleDbTransaction

        ''' <summary>Takes the Jet connection string: Data Source is the file; the provider and the
        ''' password are ignored (a SQLite file has none).</summary>
        Public Sub New(connectionString As String)
            Dim source = Regex.Match(connectionString, "Data Source\s*=\s*([^;]*)", RegexOptions.IgnoreCase)
            File = source.Groups(1).Value.Trim().Replace("\", "/")
        End Sub

        Public Sub Open()
            If Db IsNot Nothing Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            ' Jet fails on a missing file; SQLite would create an empty one.
            If Not IO.File.Exists(File) Then Throw New IO.FileNotFoundException("Could not find file '" & File & "'.", File)
            Db = Jet.Open(File)
        End Sub

        Public Sub Close()
            If Db Is Nothing Then Exit Sub
            ' Closing with a transaction pending rolls it back, as Jet does.
            Db.Dispose()
            Db = Nothing
            Pending = Nothing
            Kept.Clear()
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            If Db Is Nothing Then Throw New InvalidOperationException("BeginTransaction requires an open and available Connection. The connection's current state is closed.")
            If Pending IsNot Nothing Then Throw New InvalidOperationException("OleDbConnection does not support parallel transactions.")
            Pending = New OleDbTransaction(Me, Db.BeginTransaction())
            Return Pending
        End Function
    End Class

    Public Class OleDbTransaction
        Private ReadOnly Connection As OleDbConnection
        Private ReadOnly Work As SqliteTransaction

        Friend Sub New(connection As OleDbConnection, work As SqliteTransaction)
            Me.Connection = connection
            Me.Work = work
        End Sub

        Public Sub Commit()
            Work.Commit()
            Connection.Pending = Nothing
        End Sub

        Public Sub Rollback()
            Work.Rollback()
            Connection.Pending = Nothing
        End Sub
    End Class

    Public Class OleDbCommand
        Friend ReadOnly Sql As String
        Friend ReadOnly Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection
        Public Property Transaction As OleDbTransaction

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            Sql = cmdText
            Me.Connection = connection
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection, transaction As OleDbTransaction)
            Me.New(cmdText, connection)
            Me.Transaction = transaction
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using command = ToSqlite("ExecuteNonQuery")
                Return command.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>The SQLite command for this Jet statement on its open connection, with the
        ''' parameters bound in order.</summary>
        Friend Function ToSqlite(method As String) As SqliteCommand
            If Connection Is Nothing Then Throw New InvalidOperationException(method & ": Connection property has not been initialized.")
            If Connection.Db Is Nothing Then Throw New InvalidOperationException(method & " requires an open and available Connection. The connection's current state is closed.")
            If Connection.Pending IsNot Nothing AndAlso Connection.Pending IsNot Transaction Then Throw New InvalidOperationException(method & " requires the command to have a transaction when the connection assigned to the command is in a pending local transaction.")
            Dim count As Integer
            Dim text = Jet.Translate(Sql, count)
            Jet.KeepTypes(Connection, text)
            Dim command As New SqliteCommand(text, Connection.Db)
            If Parameters.Items.Count < count Then Throw New InvalidOperationException("No value given for one or more required parameters.")
            For i = 0 To count - 1
                command.Parameters.AddWithValue("@p" & i, Jet.ParameterValue(Parameters.Items(i), i))
            Next
            Return command
        End Function
    End Class

    Public Class OleDbDataAdapter
        Public ReadOnly Property SelectCommand As OleDbCommand

        Public Sub New(selectCommandText As String, selectConnectionString As String)
            SelectCommand = New OleDbCommand(selectCommandText, New OleDbConnection(selectConnectionString))
        End Sub

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Sub New(selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        ''' <summary>Opens the connection for the read when it is closed, and closes it again.</summary>
        Public Function Fill(dataTable As DataTable) As Integer
            Dim connection = SelectCommand.Connection
            Dim opened = connection IsNot Nothing AndAlso connection.Db Is Nothing
            If opened Then connection.Open()
            Try
                Using command = SelectCommand.ToSqlite("Fill")
                    Return New SqliteDataAdapter(command).Fill(dataTable)
                End Using
            Finally
                If opened Then connection.Close()
            End Try
        End Function
    End Class

End Namespace
