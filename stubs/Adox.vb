' Stand-in for the ADODB and ADOX COM libraries, which do not exist off Windows. They list and add
' the tables and columns of the same SQLite file that the OLE DB stand-in opens. Only the members
' the program calls are present.
Imports Mono.Data.Sqlite

Namespace ADODB
    Public Class Connection
        Friend Sqlite As SqliteConnection

        Public Sub Open(ByVal ConnectionString As String)
            Dim con As New OleDbConnection(ConnectionString)
            con.Open()
            Sqlite = con.Sqlite
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Close()
        End Sub
    End Class
End Namespace

Namespace ADOX
    ''' <summary>ADO's own numbers for the types the program uses.</summary>
    Public Enum DataTypeEnum
        adInteger = 3
        adDouble = 5
        adDate = 7
        adVarWChar = 202
        adLongVarWChar = 203
    End Enum

    Public Class Catalog
        Private mConnection As ADODB.Connection
        Private mTables As Tables

        Public Property ActiveConnection As Object
            Get
                Return mConnection
            End Get
            Set(ByVal value As Object)
                ' ADOX also accepts a connection string here, but this stub takes only an
                ' ADODB.Connection, and it reads the file's list of tables once, when the
                ' connection is set.
                mConnection = value
                mTables = New Tables(mConnection.Sqlite)
            End Set
        End Property

        Public ReadOnly Property Tables As Tables
            Get
                Return mTables
            End Get
        End Property
    End Class

    Public Class Tables
        Private ReadOnly mSqlite As SqliteConnection
        Private ReadOnly mList As New List(Of Table)

        Friend Sub New(ByVal con As SqliteConnection)
            mSqlite = con
            Using cmd As New SqliteCommand("SELECT name FROM sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite_%' ORDER BY name", con), r As SqliteDataReader = cmd.ExecuteReader()
                While r.Read()
                    mList.Add(New Table With {.Name = r.GetString(0), .Sqlite = con, .Exists = True})
                End While
            End Using
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Object) As Table
            Get
                If TypeOf index Is String Then
                    Dim t As Table = mList.Find(Function(x) String.Equals(x.Name, index, StringComparison.OrdinalIgnoreCase))
                    If t Is Nothing Then Throw New ArgumentException("Item cannot be found in the collection corresponding to the requested name or ordinal.")
                    Return t
                End If
                Return mList(CInt(index))
            End Get
        End Property

        ''' <summary>SQLite keeps no table without columns, so the table is created with its first column.</summary>
        Public Sub Append(ByVal table As Table)
            table.Sqlite = mSqlite
            mList.Add(table)
        End Sub
    End Class

    Public Class Table
        Public Property Name As String
        Friend Sqlite As SqliteConnection
        Friend Exists As Boolean

        Public ReadOnly Property Columns As Columns
            Get
                ' Each read builds a fresh collection from the file, unlike ADOX, whose Table
                ' keeps its own columns: a column appended before Tables.Append is not kept here,
                ' and it fails because the table has no connection yet.
                Return New Columns(Me)
            End Get
        End Property
    End Class

    Public Class Columns
        Implements IEnumerable

        Private ReadOnly mTable As Table
        Private ReadOnly mList As New List(Of Column)

        Friend Sub New(ByVal table As Table)
            mTable = table
            If Not table.Exists Then Return
            Using cmd As New SqliteCommand("PRAGMA table_info([" & table.Name & "])", table.Sqlite), r As SqliteDataReader = cmd.ExecuteReader()
                While r.Read()
                    mList.Add(Column.FromDeclared(r("name").ToString, r("type").ToString))
                End While
            End Using
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.GetEnumerator()
        End Function

        Public Sub Append(ByVal Item As String, ByVal Type As DataTypeEnum, ByVal DefinedSize As Integer)
            Dim def As String = "[" & Item & "] " & Column.Declared(Type, DefinedSize)
            Dim sql As String = If(mTable.Exists, "ALTER TABLE [" & mTable.Name & "] ADD COLUMN " & def, "CREATE TABLE [" & mTable.Name & "] (" & def & ")")
            Using cmd As New SqliteCommand(sql, mTable.Sqlite)
                cmd.ExecuteNonQuery()
            End Using
            mTable.Exists = True
        End Sub
    End Class

    Public Class Column
        Public Property Name As String
        Public Property Type As DataTypeEnum
        Public Property DefinedSize As Integer

        ''' <summary>The SQLite column type written for an ADO type, e.g. adVarWChar of 10 gives VARCHAR(10).</summary>
        Friend Shared Function Declared(ByVal type As DataTypeEnum, ByVal size As Integer) As String
            Select Case type
                Case DataTypeEnum.adInteger : Return "INTEGER"
                Case DataTypeEnum.adDouble : Return "DOUBLE"
                Case DataTypeEnum.adDate : Return "DATETIME"
                Case DataTypeEnum.adLongVarWChar : Return "LONGTEXT"
                Case Else : Return "VARCHAR(" & If(size > 0, size, 255) & ")"
            End Select
        End Function

        Friend Shared Function FromDeclared(ByVal name As String, ByVal declaredType As String) As Column
            Dim c As New Column With {.Name = name}
            Dim t As String = declaredType.ToUpperInvariant
            Dim size As Integer = 0
            Dim m = System.Text.RegularExpressions.Regex.Match(t, "\((\d+)\)")
            If m.Success Then size = CInt(m.Groups(1).Value)
            If t.StartsWith("INT") OrElse t = "COUNTER" OrElse t = "LONG" Then
                c.Type = DataTypeEnum.adInteger : c.DefinedSize = 4
            ElseIf t.StartsWith("DOUBLE") OrElse t.StartsWith("REAL") OrElse t.StartsWith("FLOAT") Then
                c.Type = DataTypeEnum.adDouble : c.DefinedSize = 8
            ElseIf t.StartsWith("DATE") Then
                c.Type = DataTypeEnum.adDate : c.DefinedSize = 8
            ElseIf t.StartsWith("LONGTEXT") OrElse t.StartsWith("MEMO") OrElse t = "TEXT" Then
                c.Type = DataTypeEnum.adLongVarWChar : c.DefinedSize = 0
            Else
                c.Type = DataTypeEnum.adVarWChar : c.DefinedSize = If(size > 0, size, 255)
            End If
            Return c
        End Function
    End Class
End Namespace
