' Stand-in for Microsoft DAO, the Jet database COM library, which cannot be had here.
' Only the members the game calls, doing the real work on SQLite through Mono.Data.Sqlite:
' a database file is one SQLite file, and the connect string's password is ignored.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace DAO

    Public Enum UpdateTypeEnum
        dbUpdateRegular = 1
    End Enum

    Public Class DBEngine

        ''' <summary>Jet's engine options (62 is its lock retry time) have no SQLite counterpart.</summary>
        Public Sub SetOption(ByVal [Option] As Integer, ByVal Value As Object)
        End Sub

        Public Function OpenDatabase(ByVal Name As String, Optional ByVal Options As Object = Nothing, Optional ByVal [ReadOnly] As Object = Nothing, Optional ByVal Connect As Object = Nothing) As Database
            ' Options and ReadOnly are ignored as well, so a database that DAO would open
            ' read-only or exclusive is opened here for shared reading and writing.
            Return New Database(Name)
        End Function

    End Class

    Public Class Database

        Friend ReadOnly Connection As SqliteConnection

        Friend Sub New(ByVal name As String)
            Dim file As String = MapPath(name)
            If Not IO.File.Exists(file) Then Throw New IO.FileNotFoundException("Could not find file '" & name & "'.", name)
            Connection = New SqliteConnection("Data Source=" & file)
            Connection.Open()
        End Sub

        ''' <summary>Windows paths as the game builds them, mapped as MONO_IOMAP maps them.</summary>
        Friend Shared Function MapPath(ByVal name As String) As String
            Return name.Replace("\"c, IO.Path.DirectorySeparatorChar)
        End Function

        Friend Function Command(ByVal sql As String, ByVal ParamArray values() As Object) As SqliteCommand
            Dim cmd As SqliteCommand = Connection.CreateCommand()
            cmd.CommandText = sql
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return cmd
        End Function

        ''' <summary>
        ''' Takes Jet's make-table query, SELECT [T].* INTO [T2] IN "file" FROM [T]: the table is
        ''' made in that file with the source's columns, types and defaults, and its rows copied.
        ''' </summary>
        Public Sub Execute(ByVal Query As String)
            Dim m As Match = Regex.Match(Query, "^\s*SELECT\s*\[(\w+)\]\.\*\s*INTO\s*\[(\w+)\]\s*IN\s*""([^""]*)""\s*FROM\s*\[(\w+)\]\s*$", RegexOptions.IgnoreCase)
            ' Any other statement is refused here, while DAO's Execute runs any action query, such
            ' as INSERT, UPDATE or DELETE, as well as make-table queries.
            If Not m.Success Then Throw New NotSupportedException("Only the make-table query is supported: " & Query)
            Dim source As String = m.Groups(4).Value, target As String = m.Groups(2).Value
            Dim schema As Object = Command("SELECT sql FROM sqlite_master WHERE type = 'table' AND name = @p0 COLLATE NOCASE", source).ExecuteScalar()
            If schema Is Nothing Then Throw New Exception("The Microsoft Jet database engine cannot find the input table or query '" & source & "'.")
            If Not IO.File.Exists(MapPath(m.Groups(3).Value)) Then Throw New IO.FileNotFoundException("Could not find file '" & m.Groups(3).Value & "'.")
            Command("ATTACH DATABASE @p0 AS target", MapPath(m.Groups(3).Value)).ExecuteNonQuery()
            Try
                If CLng(Command("SELECT COUNT(*) FROM target.sqlite_master WHERE type = 'table' AND name = @p0 COLLATE NOCASE", target).ExecuteScalar()) > 0 Then
                    Throw New Exception("Table '" & target & "' already exists.")
                End If
                Command(Regex.Replace(CStr(schema), "^\s*CREATE\s+TABLE\s+(\[[^\]]+\]|""[^""]+""|\w+)", "CREATE TABLE target.[" & target & "]", RegexOptions.IgnoreCase)).ExecuteNonQuery()
                Command("INSERT INTO target.[" & target & "] SELECT * FROM main.[" & source & "]").ExecuteNonQuery()
            Finally
                Command("DETACH DATABASE target").ExecuteNonQuery()
            End Try
        End Sub

        ''' <summary>A table's name or a SELECT; the rows are read on open, the first one current.</summary>
        Public Function OpenRecordset(ByVal Name As String) As Recordset
            Return New Recordset(Me, Name)
        End Function

        Public Sub Close()
            Connection.Close()
        End Sub

    End Class

    Public Class Recordset

        Private ReadOnly db As Database
        Private ReadOnly table As String
        Private ReadOnly names As New List(Of String)
        Private ReadOnly rows As New List(Of Object())
        Private position As Integer
        ' The row being written between AddNew or Edit and Update; column 0 is the rowid.
        Private buffer As Object()
        Private ReadOnly changed As New List(Of Integer)

        Friend Sub New(ByVal owner As Database, ByVal source As String)
            db = owner
            Dim sql As String
            Dim m As Match = Regex.Match(source, "^\s*SELECT\s+(.*?)\s+FROM\s+\[?(\w+)\]?(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If m.Success Then
                table = m.Groups(2).Value
                sql = "SELECT rowid AS [rowid], " & m.Groups(1).Value & " FROM [" & table & "]" & m.Groups(3).Value
            Else
                table = source.Trim("["c, "]"c)
                sql = "SELECT rowid AS [rowid], * FROM [" & table & "]"
            End If
            Using reader As SqliteDataReader = db.Command(sql).ExecuteReader()
                For i As Integer = 0 To reader.FieldCount - 1
                    names.Add(reader.GetName(i))
                Next
                While reader.Read()
                    Dim row(reader.FieldCount - 1) As Object
                    reader.GetValues(row)
                    rows.Add(row)
                End While
            End Using
        End Sub

        Public ReadOnly Property EOF() As Boolean
            Get
                Return position >= rows.Count
            End Get
        End Property

        Public ReadOnly Property RecordCount() As Integer
            Get
                ' Every row is read when the set is opened, so this gives the full count minus
                ' deleted rows from the start; DAO's dynaset and snapshot Recordsets count only
                ' the rows reached so far until MoveLast is called.
                Return rows.FindAll(Function(r) r IsNot Nothing).Count
            End Get
        End Property

        Public ReadOnly Property Fields(ByVal Name As String) As Field
            Get
                Dim index As Integer = names.FindIndex(Function(n) String.Equals(n, Name, StringComparison.OrdinalIgnoreCase))
                If index < 1 Then Throw New IndexOutOfRangeException("Item not found in this collection: " & Name)
                Return New Field(Me, index)
            End Get
        End Property

        Friend Property Value(ByVal index As Integer) As Object
            Get
                If buffer IsNot Nothing Then Return buffer(index)
                Return Current()(index)
            End Get
            Set(ByVal v As Object)
                If buffer Is Nothing Then Throw New InvalidOperationException("Update or CancelUpdate without AddNew or Edit.")
                buffer(index) = v
                If Not changed.Contains(index) Then changed.Add(index)
            End Set
        End Property

        Private Function Current() As Object()
            If EOF OrElse rows(position) Is Nothing Then Throw New InvalidOperationException("No current record.")
            Return rows(position)
        End Function

        Public Sub MoveNext()
            If EOF Then Throw New InvalidOperationException("No current record.")
            position += 1
        End Sub

        Public Sub AddNew()
            buffer = New Object(names.Count - 1) {}
            changed.Clear()
        End Sub

        Public Sub Edit()
            buffer = CType(Current().Clone(), Object())
            changed.Clear()
        End Sub

        ''' <summary>Writes the row that AddNew or Edit began; an added row joins the end of the set.</summary>
        Public Sub Update(Optional ByVal UpdateType As Integer = UpdateTypeEnum.dbUpdateRegular, Optional ByVal Force As Boolean = False)
            If buffer Is Nothing Then Throw New InvalidOperationException("Update or CancelUpdate without AddNew or Edit.")
            Dim values As New List(Of Object)
            Dim columns As New List(Of String)
            For Each i As Integer In changed
                columns.Add("[" & names(i) & "]")
                values.Add(If(buffer(i), DBNull.Value))
            Next
            Dim rowid As Object = buffer(0)
            If rowid Is Nothing Then
                Dim params As New List(Of String)
                For i As Integer = 0 To values.Count - 1
                    params.Add("@p" & i)
                Next
                If columns.Count = 0 Then
                    db.Command("INSERT INTO [" & table & "] DEFAULT VALUES").ExecuteNonQuery()
                Else
                    db.Command("INSERT INTO [" & table & "] (" & String.Join(", ", columns) & ") VALUES (" & String.Join(", ", params) & ")", values.ToArray()).ExecuteNonQuery()
                End If
                rowid = db.Command("SELECT last_insert_rowid()").ExecuteScalar()
            ElseIf columns.Count > 0 Then
                Dim sets As New List(Of String)
                For i As Integer = 0 To columns.Count - 1
                    sets.Add(columns(i) & " = @p" & i)
                Next
                values.Add(rowid)
                db.Command("UPDATE [" & table & "] SET " & String.Join(", ", sets) & " WHERE rowid = @p" & columns.Count, values.ToArray()).ExecuteNonQuery()
            End If
            Dim written As Object() = Nothing
            Using reader As SqliteDataReader = db.Command("SELECT rowid AS [rowid], " & String.Join(", ", names.ConvertAll(Function(n) "[" & n & "]").GetRange(1, names.Count - 1)) & " FROM [" & table & "] WHERE rowid = @p0", rowid).ExecuteReader()
                If reader.Read() Then
                    written = New Object(names.Count - 1) {}
                    reader.GetValues(written)
                End If
            End Using
            If buffer(0) Is Nothing Then rows.Add(written) Else rows(position) = written
            buffer = Nothing
        End Sub

        ''' <summary>Removes the current row; it stays current, and MoveNext goes on past it.</summary>
        Public Sub Delete()
            db.Command("DELETE FROM [" & table & "] WHERE rowid = @p0", Current()(0)).ExecuteNonQuery()
            rows(position) = Nothing
        End Sub

        Public Sub Close()
            rows.Clear()
            buffer = Nothing
        End Sub

    End Class

    Public Class Field

        Private ReadOnly owner As Recordset
        Private ReadOnly index As Integer

        Friend Sub New(ByVal recordset As Recordset, ByVal column As Integer)
            owner = recordset
            index = column
        End Sub

        Public Property Value() As Object
            Get
                Return owner.Value(index)
            End Get
            Set(ByVal v As Object)
                owner.Value(index) = v
            End Set
        End Property

    End Class

End Namespace
