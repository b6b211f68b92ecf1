' A stand-in for the Jet/OleDb provider (System.Data.OleDb), which Mono does not implement: the
' classes the program uses, under the same names, handing on to SQLite through Mono.Data.Sqlite.
' SQLite does the real work; only the Jet and T-SQL syntax that the program's SQL uses is rewritten
' (#date# literals, TOP n, & concatenation, DELETE * FROM, Transaction as a field name) or added as
' SQLite functions (Mid, Month, Year, Day, Asc, DateAdd, DateDiff, DatePart, GetDate, Format of a
' date); a .txt file named as a table is read as Jet's text driver reads it.
' Dates are stored as text the way Mono.Data.Sqlite writes a DateTime: "yyyy-MM-dd HH:mm:ss",
' followed by the fraction of a second only when there is one.
Imports System.Data.Common
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Only Date is declared here, with the value 7 it has in System.Data.OleDb, whose OleDbType
    ''' also lists the other OLE DB types.
    ''' </summary>
    Public Enum OleDbType
        [Date] = 7
    End Enum

    ''' <summary>
    ''' A connection on a Jet connection string; only its Data Source (an existing SQLite file)
    ''' is used.
    ''' </summary>
    Public Class OleDbConnection
        Inherits DbConnection

        Friend ReadOnly Inner As New SqliteConnection()
        Private _connectionString As String = String.Empty
        Private _dataSource As String = String.Empty

        Shared Sub New()
            For Each t As Type In New Type() {GetType(JetMid), GetType(JetMonth), GetType(JetYear), GetType(JetDay), GetType(JetAsc), _
                                               GetType(JetDateAdd), GetType(JetDateDiff), GetType(JetDatePart), GetType(JetGetDate), GetType(JetFormat)}
                SqliteFunction.RegisterFunction(t)
            Next
        End Sub

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(ByVal value As String)
                If Inner.State <> ConnectionState.Closed Then Throw New InvalidOperationException("Not allowed to change the 'ConnectionString' property. The connection's current state is open.")
                _connectionString = If(value, String.Empty)
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return String.Empty
            End Get
        End Property

        ''' <summary>
        ''' This is empty until Prepare has run through Open or a command. System.Data.OleDb's
        ''' DataSource gives the Data Source of the connection string as soon as that is set, open
        ''' or not.
        ''' </summary>
        Public Overrides ReadOnly Property DataSource As String
            Get
                Return _dataSource
            End Get
        End Property

        ''' <summary>
        ''' Gives SQLite's version string, not the version of the Jet or ACE provider that
        ''' System.Data.OleDb reports.
        ''' </summary>
        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return Inner.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        ''' <summary>
        ''' Hands the Data Source on to the SQLite connection while it is closed. A string without a
        ''' Jet (or ACE) provider or without a Data Source fails here, as Open fails on it.
        ''' </summary>
        Friend Sub Prepare()
            If Inner.State <> ConnectionState.Closed Then Exit Sub
            If _connectionString.Trim() = String.Empty Then Throw New InvalidOperationException("The ConnectionString property has not been initialized.")
            Dim jet As New DbConnectionStringBuilder()
            jet.ConnectionString = _connectionString
            Dim provider As String = If(jet.ContainsKey("Provider"), CStr(jet("Provider")), String.Empty)
            If Not provider.StartsWith("Microsoft.Jet.OLEDB.", StringComparison.OrdinalIgnoreCase) AndAlso _
               Not provider.StartsWith("Microsoft.ACE.OLEDB.", StringComparison.OrdinalIgnoreCase) Then
                Throw New InvalidOperationException("The '" & provider & "' provider is not registered on the local machine.")
            End If
            _dataSource = If(jet.ContainsKey("Data Source"), CStr(jet("Data Source")), String.Empty)
            If _dataSource = String.Empty Then Throw New InvalidOperationException("The connection string names no Data Source.")
            Dim lite As New SqliteConnectionStringBuilder()
            lite.DataSource = _dataSource
            lite.FailIfMissing = True
            Inner.ConnectionString = lite.ConnectionString
        End Sub

        Public Overrides Sub Open()
            Prepare()
            Inner.Open()
        End Sub

        Public Overrides Sub Close()
            Inner.Close()
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Return Inner.BeginTransaction(isolationLevel)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand(String.Empty, Me)
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

    ''' <summary>
    ''' A command; its text is rewritten from Jet to SQLite and its parameters are bound by
    ''' position, whatever their names, each time it runs.
    ''' </summary>
    Public Class OleDbCommand
        Inherits DbCommand

        Private ReadOnly Inner As New SqliteCommand()
        Private _connection As OleDbConnection
        Private ReadOnly _parameters As New OleDbParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            _connection = connection
        End Sub

        Public Overrides Property CommandText As String = String.Empty
        ''' <summary>
        ''' This is only stored, since Bind always sends CommandText as SQL. System.Data.OleDb calls
        ''' a procedure for StoredProcedure and reads a whole table for TableDirect.
        ''' </summary>
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both

        Public Overrides Property CommandTimeout As Integer
            Get
                Return Inner.CommandTimeout
            End Get
            Set(ByVal value As Integer)
                Inner.CommandTimeout = value
            End Set
        End Property

        Public Shadows Property Connection As OleDbConnection
            Get
                Return _connection
            End Get
            Set(ByVal value As OleDbConnection)
                _connection = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
            Set(ByVal value As DbConnection)
                _connection = CType(value, OleDbConnection)
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return Inner.Transaction
            End Get
            Set(ByVal value As DbTransaction)
                Inner.Transaction = CType(value, SqliteTransaction)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        ''' <summary>
        ''' The SQLite command, set up from this one: the connection, the rewritten text and the
        ''' parameter values, unnamed so that SQLite binds them to the ? marks in order.
        ''' </summary>
        Friend Function Bind() As SqliteCommand
            If _connection Is Nothing Then Throw New InvalidOperationException("The Connection property has not been initialized.")
            _connection.Prepare()
            If Inner.Connection IsNot _connection.Inner Then Inner.Connection = _connection.Inner
            Dim text As String = TextTable(JetSql.Rewrite(CommandText))
            If Inner.CommandText <> text Then Inner.CommandText = text
            Inner.Parameters.Clear()
            For Each p As OleDbParameter In _parameters
                Dim lite As New SqliteParameter()
                lite.Value = If(p.Value, DBNull.Value)
                Inner.Parameters.Add(lite)
            Next
            Return Inner
        End Function

        ''' <summary>
        ''' Jet's text driver: a table named as a .txt file in the data file's folder or below it is
        ''' that file, its fields split on |, with no header row, so its columns are F1, F2, ...; it
        ''' is read into a temporary table of that name on the open connection.
        ''' </summary>
        Private Function TextTable(ByVal sql As String) As String
            Dim m As Match = Regex.Match(sql, "\bFROM\s+(\w+\.txt)\b", RegexOptions.IgnoreCase)
            If Not m.Success Then Return sql
            Dim name As String = m.Groups(1).Value
            Dim folder As String = IO.Path.GetDirectoryName(IO.Path.GetFullPath(_connection.DataSource))
            Dim file As String = IO.Directory.GetFiles(folder, name, IO.SearchOption.AllDirectories).FirstOrDefault()
            If file Is Nothing Then Return sql
            Dim rows = IO.File.ReadAllLines(file, Encoding.GetEncoding(CultureInfo.CurrentCulture.TextInfo.OEMCodePage)).Where(Function(l) l <> String.Empty).Select(Function(l) l.Split("|"c)).ToList()
            Dim width As Integer = If(rows.Count = 0, 1, rows.Max(Function(r) r.Length))
            Using load As SqliteCommand = _connection.Inner.CreateCommand()
                load.CommandText = "DROP TABLE IF EXISTS temp.[" & name & "]; CREATE TEMP TABLE [" & name & "] (" & String.Join(", ", Enumerable.Range(1, width).Select(Function(i) "F" & i)) & ")"
                load.ExecuteNonQuery()
                load.CommandText = "INSERT INTO temp.[" & name & "] VALUES (" & String.Join(", ", Enumerable.Repeat("?", width)) & ")"
                For Each fields As String() In rows
                    load.Parameters.Clear()
                    For i As Integer = 0 To width - 1
                        load.Parameters.Add(New SqliteParameter() With {.Value = If(i < fields.Length, fields(i), CObj(DBNull.Value))})
                    Next
                    load.ExecuteNonQuery()
                Next
            End Using
            Return sql.Substring(0, m.Groups(1).Index) & "[" & name & "]" & sql.Substring(m.Groups(1).Index + name.Length)
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Return Bind().ExecuteNonQuery()
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Return Bind().ExecuteScalar()
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Return New OleDbDataReader(Bind().ExecuteReader(behavior))
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        Public Overrides Sub Cancel()
            Inner.Cancel()
        End Sub

        ''' <summary>
        ''' Does nothing, not even check the connection. System.Data.OleDb's Prepare throws unless
        ''' the connection is open, and then has the provider prepare the command.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

    Public Class OleDbParameter
        Inherits DbParameter

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType)
            ParameterName = name
            OleDbType = dataType
        End Sub

        ''' <summary>
        ''' Bind passes only Value on to SQLite. OleDbType, DbType, Size and Direction are kept but
        ''' never used, so Output and ReturnValue parameters never get a value back, and setting
        ''' Value leaves DbType at Object. System.Data.OleDb binds by type, returns output values
        ''' and infers the type from the value.
        ''' </summary>
        Public Property OleDbType As OleDbType
        Public Overrides Property DbType As DbType = DbType.Object
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String = String.Empty
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = String.Empty
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object

        Public Overrides Sub ResetDbType()
            DbType = DbType.Object
        End Sub

    End Class

    ''' <summary>
    ''' The parameters of a command, in the order of its ? marks.
    ''' </summary>
    Public Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly _items As New List(Of OleDbParameter)

        Public Overloads Function Add(ByVal parameter As OleDbParameter) As OleDbParameter
            _items.Add(parameter)
            Return parameter
        End Function

        Public Overloads Function Add(ByVal name As String, ByVal dataType As OleDbType) As OleDbParameter
            Return Add(New OleDbParameter(name, dataType))
        End Function

        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(name, value))
        End Function

        ''' <summary>
        ''' This takes Nothing, or a parameter already in another command's collection, as is, where
        ''' System.Data.OleDb's collection throws on both. A value of another type fails on the cast
        ''' with InvalidCastException, as it does there.
        ''' </summary>
        Public Overrides Function Add(ByVal value As Object) As Integer
            _items.Add(CType(value, OleDbParameter))
            Return _items.Count - 1
        End Function

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each value As Object In values
                Add(value)
            Next
        End Sub

        Public Overrides Sub Clear()
            _items.Clear()
        End Sub

        Public Overrides Function Contains(ByVal value As Object) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(_items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return CType(_items, ICollection).SyncRoot
            End Get
        End Property

        Public Overrides Function GetEnumerator() As IEnumerator
            Return _items.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return _items(index)
        End Function

        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            ' A name that is not in the collection gives IndexOf -1 and so
            ' ArgumentOutOfRangeException from the list, where System.Data.OleDb throws
            ' IndexOutOfRangeException. RemoveAt and SetParameter by name behave the same way.
            Return _items(IndexOf(parameterName))
        End Function

        Public Overrides Function IndexOf(ByVal value As Object) As Integer
            Return _items.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return _items.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            _items.Insert(index, CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            _items.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(ByVal index As Integer)
            _items.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(ByVal parameterName As String)
            _items.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            _items(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            _items(IndexOf(parameterName)) = CType(value, OleDbParameter)
        End Sub

    End Class

    ''' <summary>
    ''' A reader over SQLite's. Columns declared DATETIME or DATE come back as Date, BOOLEAN as
    ''' Boolean.
    ''' </summary>
    Public Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly Inner As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            Inner = reader
        End Sub

        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return Inner(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return Inner(name)
            End Get
        End Property

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return Inner.Depth
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return Inner.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return Inner.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return Inner.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return Inner.RecordsAffected
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            Return Inner.Read()
        End Function

        Public Overrides Function NextResult() As Boolean
            Return Inner.NextResult()
        End Function

        Public Overrides Sub Close()
            Inner.Close()
        End Sub

        Public Overrides Function GetSchemaTable() As DataTable
            Return Inner.GetSchemaTable()
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return Inner.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Return Inner.GetOrdinal(name)
        End Function

        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return Inner.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return Inner.GetFieldType(ordinal)
        End Function

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Return Inner.GetValue(ordinal)
        End Function

        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Return Inner.GetValues(values)
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return Inner.IsDBNull(ordinal)
        End Function

        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return Inner.GetBoolean(ordinal)
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return Inner.GetByte(ordinal)
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return Inner.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return Inner.GetChar(ordinal)
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return Inner.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return Inner.GetDateTime(ordinal)
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return Inner.GetDecimal(ordinal)
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return Inner.GetDouble(ordinal)
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return Inner.GetFloat(ordinal)
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return Inner.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return Inner.GetInt16(ordinal)
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return Inner.GetInt32(ordinal)
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return Inner.GetInt64(ordinal)
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return Inner.GetString(ordinal)
        End Function

    End Class

    ''' <summary>
    ''' A data adapter; Fill and Update run through a SQLite adapter on the select command's
    ''' SQLite form.
    ''' </summary>
    Public Class OleDbDataAdapter
        Inherits DbDataAdapter

        Friend ReadOnly Inner As New SqliteDataAdapter()

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            Me.New(New OleDbCommand(selectCommandText, selectConnection))
        End Sub

        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return CType(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Protected Overrides Function Fill(ByVal dataTables() As DataTable, ByVal startRecord As Integer, ByVal maxRecords As Integer, ByVal command As IDbCommand, ByVal behavior As CommandBehavior) As Integer
            Inner.SelectCommand = CType(command, OleDbCommand).Bind()
            Return Inner.Fill(startRecord, maxRecords, dataTables)
        End Function

        Protected Overrides Function Fill(ByVal dataSet As DataSet, ByVal startRecord As Integer, ByVal maxRecords As Integer, ByVal srcTable As String, ByVal command As IDbCommand, ByVal behavior As CommandBehavior) As Integer
            Inner.SelectCommand = CType(command, OleDbCommand).Bind()
            Return Inner.Fill(dataSet, startRecord, maxRecords, srcTable)
        End Function

        ''' <summary>
        ''' Rows are written only by the commands a SqliteCommandBuilder makes on Inner. The
        ''' InsertCommand, UpdateCommand and DeleteCommand set on this adapter, and tableMapping,
        ''' are never used, while System.Data.OleDb's adapter runs the commands set on it.
        ''' </summary>
        Protected Overrides Function Update(ByVal dataRows() As DataRow, ByVal tableMapping As DataTableMapping) As Integer
            Inner.SelectCommand = SelectCommand.Bind()
            Return Inner.Update(dataRows)
        End Function

    End Class

    ''' <summary>
    ''' Makes the adapter's Update write inserted, changed and deleted rows of a single-table
    ''' SELECT with a primary key.
    ''' </summary>
    Public Class OleDbCommandBuilder

        Private ReadOnly Inner As SqliteCommandBuilder

        ''' <summary>
        ''' The class does not derive from DbCommandBuilder and has only this constructor. Members
        ''' of System.Data.OleDb's builder, such as GetInsertCommand, QuotePrefix and DataAdapter,
        ''' are absent here.
        ''' </summary>
        Public Sub New(ByVal adapter As OleDbDataAdapter)
            Inner = New SqliteCommandBuilder(adapter.Inner)
        End Sub

    End Class

    ''' <summary>
    ''' Jet SQL to SQLite SQL.
    ''' </summary>
    Friend NotInheritable Class JetSql

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Outside quotes and [names]: #date# becomes 'yyyy-MM-dd HH:mm:ss', &amp; becomes ||, a
        ''' bare interval (DateAdd(d, ...)) is quoted, a leading SELECT TOP n becomes LIMIT n, and
        ''' Jet's DELETE * FROM becomes DELETE FROM.
        ''' </summary>
        Public Shared Function Rewrite(ByVal sql As String) As String
            Dim limit As String = String.Empty
            ' Jet's DELETE * FROM t is SQLite's DELETE FROM t.
            sql = Regex.Replace(sql, "^\s*DELETE\s+\*\s+FROM\s", "DELETE FROM ", RegexOptions.IgnoreCase)
            Dim top As Match = Regex.Match(sql, "^\s*SELECT\s+(DISTINCT\s+)?TOP\s+(\d+)\s", RegexOptions.IgnoreCase)
            If top.Success Then
                sql = "SELECT " & top.Groups(1).Value & sql.Substring(top.Length)
                limit = " LIMIT " & top.Groups(2).Value
            End If
            Dim result As New StringBuilder()
            Dim start As Integer = 0
            Dim i As Integer = 0
            While i < sql.Length
                Dim c As Char = sql(i)
                If c = "'"c OrElse c = """"c OrElse c = "["c OrElse c = "#"c Then
                    Dim close As Integer = sql.IndexOf(If(c = "["c, "]"c, c), i + 1)
                    If close < 0 Then close = sql.Length - 1
                    result.Append(Code(sql.Substring(start, i - start)))
                    Dim quoted As String = sql.Substring(i, close - i + 1)
                    Dim d As Date
                    If c = "#"c AndAlso Date.TryParse(quoted.Trim("#"c), CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then
                        quoted = "'" & d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "'"
                    End If
                    result.Append(quoted)
                    i = close + 1
                    start = i
                Else
                    i += 1
                End If
            End While
            result.Append(Code(sql.Substring(start)))
            If limit = String.Empty Then Return result.ToString()
            Return result.ToString().TrimEnd().TrimEnd(";"c) & limit
        End Function

        Private Shared Function Code(ByVal part As String) As String
            part = part.Replace("&", "||")
            ' Jet takes Transaction as a field name; SQLite only when it is quoted.
            part = Regex.Replace(part, "\bTransaction\b", "[Transaction]", RegexOptions.IgnoreCase)
            Return Regex.Replace(part, "\b(DateAdd|DateDiff|DatePart)(\s*\(\s*)([A-Za-z]+)(\s*,)", "$1$2'$3'$4", RegexOptions.IgnoreCase)
        End Function

        ''' <summary>
        ''' A SQLite value (date text, or a Date) as a Date.
        ''' </summary>
        Public Shared Function ToDate(ByVal value As Object) As Date
            If TypeOf value Is Date Then Return CDate(value)
            Return Date.Parse(CStr(value), CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' A T-SQL interval name (day, dw, ...) as the Jet one that DateAdd, DateDiff and
        ''' DatePart take; Jet names pass unchanged.
        ''' </summary>
        Public Shared Function Interval(ByVal name As Object) As String
            Select Case LCase(CStr(name))
                Case "day", "dd" : Return "d"
                Case "month", "mm" : Return "m"
                Case "year", "yy" : Return "yyyy"
                Case "quarter", "qq" : Return "q"
                Case "dayofyear", "dy" : Return "y"
                Case "week", "wk" : Return "ww"
                Case "weekday", "dw" : Return "w"
                Case "hour", "hh" : Return "h"
                Case "minute", "mi" : Return "n"
                Case "second", "ss" : Return "s"
            End Select
            Return LCase(CStr(name))
        End Function

    End Class

    ' The Jet functions that the program's SQL uses; a Null argument gives Null.

    <SqliteFunction(Name:="MID", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class JetMid
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) Then Return DBNull.Value
            If args.Length > 2 Then Return Mid(CStr(args(0)), CInt(args(1)), CInt(args(2)))
            Return Mid(CStr(args(0)), CInt(args(1)))
        End Function
    End Class

    <SqliteFunction(Name:="MONTH", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetMonth
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) Then Return DBNull.Value
            Return JetSql.ToDate(args(0)).Month
        End Function
    End Class

    <SqliteFunction(Name:="YEAR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetYear
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) Then Return DBNull.Value
            Return JetSql.ToDate(args(0)).Year
        End Function
    End Class

    <SqliteFunction(Name:="DAY", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetDay
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) Then Return DBNull.Value
            Return JetSql.ToDate(args(0)).Day
        End Function
    End Class

    <SqliteFunction(Name:="ASC", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetAsc
        Inherits SqliteFunction
        ''' <summary>
        ''' AscW gives the Unicode code of the first character, while Jet's Asc gives the ANSI code,
        ''' so the two differ for characters beyond ASCII.
        ''' </summary>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) Then Return DBNull.Value
            Return AscW(CStr(args(0)))
        End Function
    End Class

    <SqliteFunction(Name:="DATEADD", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class JetDateAdd
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(1)) OrElse IsDBNull(args(2)) Then Return DBNull.Value
            Return DateAndTime.DateAdd(JetSql.Interval(args(0)), CDbl(args(1)), JetSql.ToDate(args(2)))
        End Function
    End Class

    <SqliteFunction(Name:="DATEDIFF", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class JetDateDiff
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(1)) OrElse IsDBNull(args(2)) Then Return DBNull.Value
            Return DateAndTime.DateDiff(JetSql.Interval(args(0)), JetSql.ToDate(args(1)), JetSql.ToDate(args(2)))
        End Function
    End Class

    <SqliteFunction(Name:="DATEPART", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetDatePart
        Inherits SqliteFunction
        ''' <summary>
        ''' DatePart is registered with exactly two arguments, so the optional first-day-of-week and
        ''' first-week-of-year arguments that Jet's DatePart takes are refused. DateDiff likewise
        ''' takes exactly three, where Jet's takes up to five.
        ''' </summary>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(1)) Then Return DBNull.Value
            Return DateAndTime.DatePart(JetSql.Interval(args(0)), JetSql.ToDate(args(1)))
        End Function
    End Class

    ''' <summary>
    ''' Format(date, pattern): the date as text in the pattern (dd, MMM, yyyy, HH, mm, ...).
    ''' </summary>
    <SqliteFunction(Name:="FORMAT", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetFormat
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) Then Return DBNull.Value
            ' The pattern is read as a .NET custom date format in the invariant culture. Jet's
            ' Format takes VBA codes, in which mm is the month unless it follows h and n is the
            ' minute, and it uses local month names. Jet's Format also formats numbers, which fail
            ' here in ToDate.
            Return JetSql.ToDate(args(0)).ToString(CStr(args(1)), CultureInfo.InvariantCulture)
        End Function
    End Class

    ''' <summary>
    ''' T-SQL GETDATE(): the date and time now.
    ''' </summary>
    <SqliteFunction(Name:="GETDATE", Arguments:=0, FuncType:=FunctionType.Scalar)>
    Friend Class JetGetDate
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return Date.Now
        End Function
    End Class

End Namespace
