' Stand-in for the Jet / ACE OLE DB providers (Mono's System.Data.OleDb throws "OleDb is not
' implemented"). It keeps the System.Data.OleDb type names and only the members the program calls.
' A Jet connection keeps its Data Source (Store.mdb) as an SQLite file through Mono.Data.Sqlite,
' created from Store.sql beside the program when it does not exist, and reads the Jet SQL the
' program writes (see JetSql). An ACE Excel connection reads [Sheet1$] of the workbook with
' ExcelDataReader, the first row giving the column names.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Private ReadOnly settings As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Friend Lite As SqliteConnection

        Public Sub New(connectionString As String)
            ' Every semicolon ends a setting, even one inside quotes, whereas OLE DB keeps a
            ' quoted value such as Extended Properties="Excel 8.0;HDR=Yes" whole. HDR is never
            ' read, and an Excel sheet always takes its column names from the first row.
            For Each part In connectionString.Split(";"c)
                Dim eq = part.IndexOf("="c)
                If eq > 0 Then settings(part.Substring(0, eq).Trim) = part.Substring(eq + 1).Trim
            Next
        End Sub

        Public ReadOnly Property DataSource As String
            Get
                ' A connection string without Data Source throws KeyNotFoundException here, where
                ' OleDbConnection gives an empty string.
                Return settings("Data Source")
            End Get
        End Property

        Friend ReadOnly Property IsExcel As Boolean
            Get
                Return settings.ContainsKey("Extended Properties") AndAlso settings("Extended Properties").StartsWith("Excel", StringComparison.OrdinalIgnoreCase)
            End Get
        End Property

        Public ReadOnly Property State As ConnectionState
            Get
                Return If(Lite IsNot Nothing, ConnectionState.Open, ConnectionState.Closed)
            End Get
        End Property

        Public Sub Open()
            If Lite IsNot Nothing Then Throw New InvalidOperationException("The connection is already open.")
            ' An Excel connection stays Closed after Open, unlike OleDbConnection, whose State
            ' becomes Open. The workbook is read only at Fill time.
            If IsExcel Then Exit Sub
            JetSql.RegisterFunctions()
            Dim isNew = Not File.Exists(DataSource)
            Dim schema = If(isNew, File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Store.sql")), "")
            Lite = New SqliteConnection("Data Source=" & DataSource & ";Pooling=False")
            Lite.Open()
            If isNew Then
                For Each statement In Regex.Split(schema, ";\s*$", RegexOptions.Multiline)
                    If Regex.Replace(statement, "--.*$", "", RegexOptions.Multiline).Trim <> "" Then
                        Dim command As New OleDbCommand(statement, Me)
                        command.ExecuteNonQuery()
                    End If
                Next
            End If
        End Sub

        Public Sub Close()
            If Lite IsNot Nothing Then
                Lite.Close()
                Lite.Dispose()
                Lite = Nothing
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            ' Commands on this connection run inside the SQLite transaction whether or not their
            ' Transaction property is set. OleDbCommand throws InvalidOperationException when a
            ' pending transaction is not assigned to it.
            Return New OleDbTransaction(Lite.BeginTransaction())
        End Function

        ''' <summary>
        ''' collectionName is ignored, so every call returns this list of user tables, while
        ''' OleDbConnection.GetSchema returns whichever collection is named.
        ''' </summary>
        Public Function GetSchema(collectionName As String) As DataTable
            Dim table As New DataTable("Tables")
            For Each name In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
                table.Columns.Add(name, GetType(String))
            Next
            Dim command As New SqliteCommand("select name from sqlite_master where type='table' and name not like 'sqlite_%' order by name", Lite)
            Using reader = command.ExecuteReader()
                While reader.Read()
                    table.Rows.Add(Nothing, Nothing, reader.GetString(0), "TABLE")
                End While
            End Using
            Return table
        End Function
    End Class

    Public Class OleDbTransaction
        Private ReadOnly lite As SqliteTransaction

        Friend Sub New(lite As SqliteTransaction)
            Me.lite = lite
        End Sub

        Public Sub Commit()
            lite.Commit()
        End Sub

        Public Sub Rollback()
            lite.Rollback()
        End Sub
    End Class

    Public Class OleDbParameter
        Public Property ParameterName As String
        Public Property Value As Object
    End Class

    Public Class OleDbParameterCollection
        Inherits List(Of OleDbParameter)

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Dim parameter As New OleDbParameter With {.ParameterName = parameterName, .Value = value}
            Add(parameter)
            Return parameter
        End Function
    End Class

    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public Property Transaction As OleDbTransaction
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(commandText As String, connection As OleDbConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        Private Function Prepare() As SqliteCommand
            If Connection Is Nothing OrElse Connection.Lite Is Nothing Then
                Throw New InvalidOperationException("The connection's current state is closed.")
            End If
            Dim sql = JetSql.Translate(CommandText, Parameters.Count)
            Dim command As New SqliteCommand(JetSql.NameInsertColumns(sql, Me), Connection.Lite)
            BindTo(command)
            Return command
        End Function

        Friend Sub BindTo(command As SqliteCommand)
            For i As Integer = 0 To Parameters.Count - 1
                command.Parameters.Add(New SqliteParameter("@p" & i, JetSql.ToStorage(Parameters(i).Value)))
            Next
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using command = Prepare()
                Try
                    ' A failed CHECK becomes an InvalidOperationException carrying Jet's message,
                    ' and any other error stays a SqliteException, where the real provider throws
                    ' OleDbException in both cases.
                    Return command.ExecuteNonQuery()
                Catch ex As SqliteException When ex.Message.Contains("CHECK constraint failed")
                    Throw New InvalidOperationException("Data type mismatch in criteria expression.", ex)
                End Try
            End Using
        End Function

        Public Function ExecuteScalar() As Object
            Using command = Prepare()
                Dim value = command.ExecuteScalar()
                Return If(TypeOf value Is Long, CType(CInt(value), Object), value)
            End Using
        End Function

        Friend Function Fill(table As DataTable) As Integer
            Using command = Prepare(), reader = command.ExecuteReader()
                Return JetSql.Load(reader, table)
            End Using
        End Function
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Sub New()
        End Sub

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        ' Opens a closed connection for the read and closes it again, as ADO.NET does.
        Public Function Fill(dataSet As DataSet, srcTable As String) As Integer
            Dim table = If(dataSet.Tables(srcTable), dataSet.Tables.Add(srcTable))
            Dim connection = SelectCommand.Connection
            ' Only the sheet name in brackets is taken from the SQL. A column list, a where clause
            ' or an order by is ignored, whereas ACE runs the whole statement against the sheet.
            If connection.IsExcel Then Return ExcelSheet.Fill(connection.DataSource, SelectCommand.CommandText, table)
            Dim wasClosed = connection.State = ConnectionState.Closed
            If wasClosed Then connection.Open()
            Try
                Return SelectCommand.Fill(table)
            Finally
                If wasClosed Then connection.Close()
            End Try
        End Function
    End Class

    ''' <summary>
    ''' Reads the Jet SQL the program writes into SQLite's: ? parameters in order, &amp; string
    ''' concatenation, cdate() and format(), select ... into, insert ... select without a column
    ''' list (matched by column name, as Jet does), Jet column types, and text compared without
    ''' regard to case.
    ''' </summary>
    Friend Module JetSql
        Private registered As Boolean

        Public Sub RegisterFunctions()
            If registered Then Exit Sub
            SqliteFunction.RegisterFunction(GetType(JetCDate))
            SqliteFunction.RegisterFunction(GetType(JetFormat))
            registered = True
        End Sub

        ' Jet refuses a value that does not read as a number in a number column. SQLite applies
        ' the column's affinity before the check, so text such as "10" is stored as the number.
        Private Const NumberOnly As String = " CHECK (typeof($1) in ('integer', 'real', 'null'))"

        ' Rewrites the parts outside string literals and [names].
        Public Function Translate(sql As String, parameterCount As Integer) As String
            Dim sb As New StringBuilder
            Dim index As Integer = 0
            Dim i As Integer = 0
            While i < sql.Length
                Dim c = sql(i)
                If c = "'"c Then
                    Dim j = i + 1
                    While j < sql.Length
                        If sql(j) = "'"c Then
                            If j + 1 < sql.Length AndAlso sql(j + 1) = "'"c Then j += 1 Else Exit While
                        End If
                        j += 1
                    End While
                    sb.Append(sql, i, Math.Min(j + 1, sql.Length) - i)
                    i = j + 1
                    Continue While
                ElseIf c = "["c Then
                    Dim j = sql.IndexOf("]"c, i)
                    If j < 0 Then j = sql.Length - 1
                    sb.Append(sql, i, j - i + 1)
                    i = j + 1
                    Continue While
                ElseIf c = "?"c Then
                    sb.Append("@p" & index)
                    index += 1
                ElseIf c = "&"c Then
                    sb.Append("||")
                Else
                    sb.Append(c)
                End If
                i += 1
            End While
            Dim result = sb.ToString
            Dim selectInto = Regex.Match(result, "^\s*select\s+(.*?)\s+into\s+(\S+)\s+from\s+(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If selectInto.Success Then
                result = "create table " & selectInto.Groups(2).Value & " as select " & selectInto.Groups(1).Value & " from " & selectInto.Groups(3).Value
            ElseIf Regex.IsMatch(result, "^\s*create\s+table\s", RegexOptions.IgnoreCase) Then
                result = Regex.Replace(result, "\b(text|memo|varchar|char)\b(\s*\(\s*\d+\s*\))?", "TEXT COLLATE NOCASE", RegexOptions.IgnoreCase)
                result = Regex.Replace(result, "\bcounter\b", "INTEGER PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase)
                result = Regex.Replace(result, "(\w+|\[[^\]]+\])\s+(long|integer|int)\b(?!\s+PRIMARY KEY AUTOINCREMENT)", "$1 INT" & NumberOnly, RegexOptions.IgnoreCase)
                result = Regex.Replace(result, "(\w+|\[[^\]]+\])\s+(number|double|single|currency)\b", "$1 REAL" & NumberOnly, RegexOptions.IgnoreCase)
                ' A datetime column holds text, and Load reads it back as String, where Jet
                ' returns DateTime values.
                result = Regex.Replace(result, "\bdatetime\b", "TEXT COLLATE NOCASE", RegexOptions.IgnoreCase)
            End If
            Return result
        End Function

        ' Jet fills "insert into T select ..." by the names of the select's columns; a name the
        ' table lacks is an error.
        Public Function NameInsertColumns(sql As String, owner As OleDbCommand) As String
            Dim m = Regex.Match(sql, "^\s*insert\s+into\s+([\w\[\]]+)\s+(select\b.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Not m.Success Then Return sql
            Dim lite = owner.Connection.Lite
            Dim target As New List(Of String)
            Using info As New SqliteCommand("pragma table_info(" & m.Groups(1).Value & ")", lite), reader = info.ExecuteReader()
                While reader.Read()
                    target.Add(reader.GetString(1))
                End While
            End Using
            Dim names As New List(Of String)
            Using probe As New SqliteCommand("select * from (" & m.Groups(2).Value & ") limit 0", lite)
                owner.BindTo(probe)
                Using reader = probe.ExecuteReader()
                    For i As Integer = 0 To reader.FieldCount - 1
                        Dim name = reader.GetName(i)
                        Dim found = target.FirstOrDefault(Function(t) String.Equals(t, name, StringComparison.OrdinalIgnoreCase))
                        If found Is Nothing Then Throw New InvalidOperationException("The INSERT INTO statement contains the following unknown field name: '" & name & "'.")
                        names.Add("[" & found & "]")
                    Next
                End Using
            End Using
            Return "insert into " & m.Groups(1).Value & " (" & String.Join(",", names) & ") " & m.Groups(2).Value
        End Function

        Public Function ToStorage(value As Object) As Object
            If value Is Nothing Then Return DBNull.Value
            ' A Date parameter is stored as its current-culture text, not as a date value as Jet
            ' stores it, so it compares and sorts as text.
            If TypeOf value Is Date Then Return CStr(value)
            If TypeOf value Is Decimal OrElse TypeOf value Is Single Then Return CDbl(value)
            If TypeOf value Is Boolean Then Return If(CBool(value), -1, 0)
            Return value
        End Function

        ' Loads the rows with the .NET types Jet gives its columns: text String, long and counter
        ' Integer, number and double Double. Mono.Data.Sqlite hands a column declared REAL back
        ' as a Single, so such a column is read with GetDouble, at the precision it is stored.
        Public Function Load(reader As SqliteDataReader, table As DataTable) As Integer
            Dim rows As New List(Of Object())
            While reader.Read()
                Dim values(reader.FieldCount - 1) As Object
                For i As Integer = 0 To reader.FieldCount - 1
                    values(i) = If(reader.IsDBNull(i), DBNull.Value, If(reader.GetFieldType(i) Is GetType(Single), reader.GetDouble(i), reader.GetValue(i)))
                Next
                rows.Add(values)
            End While
            If table.Columns.Count = 0 Then
                For i As Integer = 0 To reader.FieldCount - 1
                    Dim name = reader.GetName(i)
                    Dim unique = name
                    Dim n = 1
                    While table.Columns.Contains(unique)
                        unique = name & n
                        n += 1
                    End While
                    table.Columns.Add(unique, ColumnType(reader.GetDataTypeName(i), rows.Select(Function(v) v(i))))
                Next
            End If
            For Each values In rows
                For i As Integer = 0 To values.Length - 1
                    If values(i) IsNot DBNull.Value AndAlso table.Columns(i).DataType IsNot values(i).GetType() Then
                        Try
                            values(i) = Convert.ChangeType(values(i), table.Columns(i).DataType)
                        Catch ex As Exception
                            values(i) = DBNull.Value
                        End Try
                    End If
                Next
                table.Rows.Add(values)
            Next
            Return rows.Count
        End Function

        Private Function ColumnType(declared As String, values As IEnumerable(Of Object)) As Type
            declared = If(declared, "").ToUpperInvariant
            If declared.Contains("INT") Then Return GetType(Integer)
            If declared.Contains("TEXT") OrElse declared.Contains("CHAR") Then Return GetType(String)
            If declared.Contains("REAL") OrElse declared.Contains("DOUB") OrElse declared.Contains("NUM") OrElse declared.Contains("FLOA") Then Return GetType(Double)
            Dim present = values.Where(Function(v) v IsNot DBNull.Value).ToList
            If present.Count = 0 OrElse present.Any(Function(v) TypeOf v Is String) Then Return GetType(String)
            If present.Any(Function(v) TypeOf v Is Double) Then Return GetType(Double)
            If present.All(Function(v) CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue) Then Return GetType(Integer)
            Return GetType(Long)
        End Function
    End Module

    ' cdate(text): the date written in the current culture's short date, as text that compares
    ' and sorts as a date.
    <SqliteFunction(Name:="cdate", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetCDate
        Inherits SqliteFunction

        Public Overrides Function Invoke(args() As Object) As Object
            If args(0) Is Nothing OrElse args(0) Is DBNull.Value Then Return DBNull.Value
            Dim value As Date
            If Not Date.TryParse(args(0).ToString, value) Then Return DBNull.Value
            Return value.ToString("yyyy-MM-dd HH:mm:ss")
        End Function
    End Class

    ' format(value, pattern), as VB's Format.
    <SqliteFunction(Name:="format", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetFormat
        Inherits SqliteFunction

        Public Overrides Function Invoke(args() As Object) As Object
            If args(0) Is Nothing OrElse args(0) Is DBNull.Value Then Return DBNull.Value
            If IsNumeric(args(0)) Then Return Format(CDbl(args(0)), args(1).ToString)
            Return Format(args(0), args(1).ToString)
        End Function
    End Class

    ' [Sheet1$] of an Excel workbook, the first row giving the column names.
    Friend Module ExcelSheet
        Public Function Fill(fileName As String, sql As String, table As DataTable) As Integer
            Dim sheet = Regex.Match(sql, "\[(.*?)\$\]").Groups(1).Value
            Using stream = File.OpenRead(fileName), reader = ExcelDataReader.ExcelReaderFactory.CreateReader(stream)
                Do
                    If String.Equals(reader.Name, sheet, StringComparison.OrdinalIgnoreCase) Then
                        Dim count = 0
                        Dim header = True
                        While reader.Read()
                            If header Then
                                For i As Integer = 0 To reader.FieldCount - 1
                                    table.Columns.Add(If(reader.GetValue(i), "F" & (i + 1)).ToString)
                                Next
                                header = False
                            Else
                                Dim values(reader.FieldCount - 1) As Object
                                For i As Integer = 0 To reader.FieldCount - 1
                                    values(i) = If(reader.GetValue(i), DBNull.Value)
                                Next
                                table.Rows.Add(values)
                                count += 1
                            End If
                        End While
                        Return count
                    End If
                Loop While reader.NextResult()
            End Using
            ' This uses Jet's message, but as InvalidOperationException rather than the
            ' OleDbException the real provider throws.
            Throw New InvalidOperationException("'" & sheet & "$' is not a valid name.")
        End Function
    End Module
End Namespace
