' Stand-in for the Microsoft Jet OLE DB provider, which does not exist off Windows (Mono's own
' System.Data.OleDb only throws). These four classes sit in the global namespace, so the
' program's code binds to them before its Imports System.Data.OleDb. The work is handed on to
' SQLite through Mono.Data.Sqlite: a .bill file is an SQLite file here. Only the members the
' program calls are present.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Public Class OleDbConnection
    Private mConnectionString As String
    Friend Sqlite As SqliteConnection

    Public Sub New(ByVal connectionString As String)
        mConnectionString = connectionString
    End Sub

    Public Property ConnectionString As String
        Get
            Return mConnectionString
        End Get
        Set(ByVal value As String)
            mConnectionString = value
        End Set
    End Property

    ''' <summary>The Data Source of a Jet connection string, with Windows separators made local.</summary>
    Friend Shared Function DataSource(ByVal connectionString As String) As String
        Dim m As Match = Regex.Match(If(connectionString, ""), "Data Source\s*=\s*([^;]*)", RegexOptions.IgnoreCase)
        If Not m.Success OrElse m.Groups(1).Value.Trim = "" Then Throw New InvalidOperationException("The ConnectionString property has not been initialized.")
        Return m.Groups(1).Value.Trim.Replace("\"c, IO.Path.DirectorySeparatorChar)
    End Function

    Public Sub Open()
        Dim file As String = DataSource(mConnectionString)
        If Not IO.File.Exists(file) Then Throw New IO.FileNotFoundException("Could not find file '" & file & "'.", file)
        Sqlite = New SqliteConnection("Data Source=" & file & ";Version=3")
        Sqlite.Open()
    End Sub

    Public Sub Close()
        If Sqlite IsNot Nothing Then Sqlite.Close()
    End Sub
End Class

Public Class OleDbCommand
    Public Property CommandText As String
    Public Property CommandType As CommandType = CommandType.Text
    Public Property Connection As OleDbConnection

    Public Sub New()
    End Sub

    Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
        CommandText = cmdText
        Me.Connection = connection
    End Sub

    Friend Function ToSqlite() As SqliteCommand
        If Connection Is Nothing OrElse Connection.Sqlite Is Nothing Then Throw New InvalidOperationException("ExecuteNonQuery: Connection property has not been initialized or is not open.")
        Return New SqliteCommand(CommandText, Connection.Sqlite)
    End Function

    ''' <summary>
    ''' Runs the statement. Jet's "ALTER TABLE t ALTER COLUMN c type", which SQLite lacks, is
    ''' carried out by copying the table into one whose column c has the new type.
    ''' </summary>
    Public Function ExecuteNonQuery() As Integer
        Dim m As Match = Regex.Match(CommandText, "^\s*ALTER\s+TABLE\s+(\w+)\s+ALTER\s+COLUMN\s+(\w+)\s+(.+?)\s*$", RegexOptions.IgnoreCase)
        If Not m.Success Then Return ToSqlite().ExecuteNonQuery()
        AlterColumn(Connection.Sqlite, m.Groups(1).Value, m.Groups(2).Value, m.Groups(3).Value)
        Return 0
    End Function

    Private Shared Sub AlterColumn(ByVal con As SqliteConnection, ByVal table As String, ByVal column As String, ByVal jetType As String)
        ' COUNTER is Jet's auto-number; SQLite numbers an INTEGER PRIMARY KEY itself.
        Dim newType As String = Regex.Replace(Regex.Replace(jetType, "\s+", " "), "^COUNTER\b", "INTEGER", RegexOptions.IgnoreCase)
        Dim defs As New List(Of String)
        Dim found As Boolean = False
        Using info As New SqliteCommand("PRAGMA table_info([" & table & "])", con), r As SqliteDataReader = info.ExecuteReader()
            While r.Read()
                Dim name As String = r("name").ToString
                If String.Equals(name, column, StringComparison.OrdinalIgnoreCase) Then
                    defs.Add("[" & name & "] " & newType)
                    found = True
                Else
                    defs.Add("[" & name & "] " & r("type").ToString & If(CLng(r("pk")) > 0 AndAlso Not newType.ToUpper.Contains("PRIMARY KEY"), " PRIMARY KEY", ""))
                End If
            End While
        End Using
        If Not found Then Throw New InvalidOperationException("Field '" & column & "' does not exist in table '" & table & "'.")
        Dim sql As String = "CREATE TABLE [" & table & "_alter] (" & String.Join(", ", defs) & "); " &
            "INSERT INTO [" & table & "_alter] SELECT * FROM [" & table & "]; " &
            "DROP TABLE [" & table & "]; " &
            "ALTER TABLE [" & table & "_alter] RENAME TO [" & table & "];"
        Using tr As SqliteTransaction = con.BeginTransaction(), cmd As New SqliteCommand(sql, con, tr)
            cmd.ExecuteNonQuery()
            tr.Commit()
        End Using
    End Sub
End Class

Public Class OleDbDataAdapter
    Public Property SelectCommand As OleDbCommand
    Friend HasBuilder As Boolean

    Public Sub New()
    End Sub

    Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
        SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
    End Sub

    Public Function Fill(ByVal dataTable As DataTable) As Integer
        Using a As New SqliteDataAdapter(SelectCommand.ToSqlite())
            Return a.Fill(dataTable)
        End Using
    End Function

    Public Function Fill(ByVal startRecord As Integer, ByVal maxRecords As Integer, ByVal dataTable As DataTable) As Integer
        Using a As New SqliteDataAdapter(SelectCommand.ToSqlite())
            Return a.Fill(startRecord, maxRecords, dataTable)
        End Using
    End Function

    ''' <summary>Writes the table's added, changed and deleted rows; returns how many were written.</summary>
    Public Function Update(ByVal dataTable As DataTable) As Integer
        If Not HasBuilder Then Throw New InvalidOperationException("Update requires a valid InsertCommand when passed DataRow collection with new rows.")
        Using a As New SqliteDataAdapter(SelectCommand.ToSqlite()), b As New SqliteCommandBuilder(a)
            Return a.Update(dataTable)
        End Using
    End Function
End Class

Public Class OleDbCommandBuilder
    Public Sub New()
    End Sub

    Public Sub New(ByVal adapter As OleDbDataAdapter)
        adapter.HasBuilder = True
    End Sub
End Class
