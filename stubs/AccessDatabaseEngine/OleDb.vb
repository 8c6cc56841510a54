' Stands in for the Access database engine's OLE DB provider (Microsoft.ACE.OLEDB.12.0) as the
' Lock manager calls it through System.Data.OleDb: an .accdb site file is an SQLite database
' opened with Mono.Data.Sqlite, and an .xlsx file (Extended Properties=Excel 12.0) is read with
' ExcelDataReader. Only the members the program calls are here.
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        [Integer] = 3
        [Date] = 7
        UnsignedTinyInt = 17
        UnsignedBigInt = 21
        VarWChar = 202
    End Enum

    Public Class OleDbConnection
        Inherits DbConnection

        Private _connectionString As String = ""
        Private _state As ConnectionState = ConnectionState.Closed
        Friend Sqlite As SqliteConnection
        Friend Sheets As DataSet

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            _connectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(value As String)
                _connectionString = value
            End Set
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return _state
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Dim b As New DbConnectionStringBuilder With {.ConnectionString = _connectionString}
                Return If(b.ContainsKey("Data Source"), b("Data Source").ToString.Trim.Trim("'"c, """"c).Trim, "")
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return "12.0"
            End Get
        End Property

        Friend ReadOnly Property IsExcel As Boolean
            Get
                Return _connectionString.IndexOf("Excel", StringComparison.OrdinalIgnoreCase) >= 0
            End Get
        End Property

        Public Overrides Sub Open()
            If _state = ConnectionState.Open Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            Dim file As String = AccessSql.LocalPath(DataSource)
            If Not IO.File.Exists(file) Then Throw New OleDbException("Could not find file '" & DataSource & "'.")
            If IsExcel Then
                Sheets = AccessSql.ReadWorkbook(file)
            Else
                Sqlite = New SqliteConnection("Data Source=" & file & ";FailIfMissing=True")
                Sqlite.Open()
            End If
            _state = ConnectionState.Open
        End Sub

        Public Overrides Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Dispose()
            Sqlite = Nothing
            Sheets = Nothing
            _state = ConnectionState.Closed
        End Sub

        ''' <summary>"Tables": the site's tables, or the workbook's sheets as "Sheet1$"; restriction 2 is the table name.</summary>
        Public Overrides Function GetSchema(collectionName As String, restrictionValues As String()) As DataTable
            ' collectionName is never read, so any collection name gets this table list, where the
            ' real OleDbConnection returns the collection it names. Rows carry only these four
            ' columns and TABLE_TYPE is always "TABLE"; the real Tables collection has further
            ' columns and also lists views and system tables.
            Dim dt As New DataTable("Tables")
            For Each c In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
                dt.Columns.Add(c, GetType(String))
            Next
            Dim names As New List(Of String)
            If IsExcel Then
                For Each t As DataTable In Sheets.Tables
                    names.Add(t.TableName & "$")
                Next
            Else
                Using c As New SqliteCommand("SELECT name FROM sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite%' ORDER BY name", Sqlite)
                    Using r = c.ExecuteReader()
                        While r.Read()
                            names.Add(r.GetString(0))
                        End While
                    End Using
                End Using
            End If
            Dim wanted As String = If(restrictionValues IsNot Nothing AndAlso restrictionValues.Length > 2, restrictionValues(2), Nothing)
            For Each n In names
                If wanted Is Nothing OrElse String.Equals(n, wanted, StringComparison.OrdinalIgnoreCase) Then dt.Rows.Add(Nothing, Nothing, n, "TABLE")
            Next
            Return dt
        End Function

        Public Overrides Function GetSchema(collectionName As String) As DataTable
            Return GetSchema(collectionName, Nothing)
        End Function

        ''' <summary>
        ''' Transactions throw NotSupportedException in this stub, while the real
        ''' OleDbConnection.BeginTransaction starts one on the provider.
        ''' </summary>
        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Throw New NotSupportedException()
        End Function

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class OleDbException
        Inherits DbException

        Public Sub New(message As String, Optional inner As Exception = Nothing)
            MyBase.New(message, inner)
        End Sub
    End Class

    Public Class OleDbCommand
        Inherits DbCommand

        Private ReadOnly _parameters As New OleDbParameterCollection
        Private _updatedRowSource As UpdateRowSource = UpdateRowSource.None

        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Shadows Property Connection As OleDbConnection

        Public Sub New()
        End Sub

        Public Sub New(commandText As String, connection As OleDbConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Public Overrides Property UpdatedRowSource As UpdateRowSource
            Get
                Return _updatedRowSource
            End Get
            Set(value As UpdateRowSource)
                _updatedRowSource = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return Connection
            End Get
            Set(value As DbConnection)
                Connection = CType(value, OleDbConnection)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides Property DbTransaction As DbTransaction

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return CType(ExecuteDbDataReader(CommandBehavior.Default), OleDbDataReader)
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Dim con = OpenConnection()
            If con.IsExcel Then Return New OleDbDataReader(AccessSql.SheetReader(con.Sheets, CommandText))
            Return New OleDbDataReader(MakeSqlite(con).ExecuteReader())
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Dim con = OpenConnection()
            Dim n As Integer
            Using c = MakeSqlite(con)
                n = c.ExecuteNonQuery()
            End Using
            AccessSql.AfterWrite(con.Sqlite, CommandText)
            Return n
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using r = ExecuteReader()
                Return If(r.Read() AndAlso r.FieldCount > 0, r.GetValue(0), Nothing)
            End Using
        End Function

        Private Function OpenConnection() As OleDbConnection
            If Connection Is Nothing OrElse Connection.State <> ConnectionState.Open Then Throw New InvalidOperationException("ExecuteReader requires an open and available Connection. The connection's current state is closed.")
            Return Connection
        End Function

        Private Function MakeSqlite(con As OleDbConnection) As SqliteCommand
            Dim c As New SqliteCommand(AccessSql.ToSqlite(CommandText, con.Sqlite), con.Sqlite)
            For i = 0 To _parameters.Count - 1
                Dim v As Object = If(_parameters(i).Value, DBNull.Value)
                ' Dates are bound as invariant text to the second, so milliseconds are dropped;
                ' the real provider passes the Date value itself, typed by the parameter.
                If TypeOf v Is Date Then v = CDate(v).ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
                c.Parameters.Add(New SqliteParameter("@p" & (i + 1), v))
            Next
            Return c
        End Function

        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter
        End Function
    End Class

    Public Class OleDbParameter
        Inherits DbParameter

        ''' <summary>
        ''' OleDbType and DbType are separate properties here, and setting Value changes neither. In
        ''' the real OleDbParameter, setting one type sets the other, and a parameter whose type was
        ''' never set takes it from Value.
        ''' </summary>
        Public Property OleDbType As OleDbType = OleDbType.VarWChar
        Public Overrides Property DbType As DbType = DbType.String
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean = True
        Public Overrides Property ParameterName As String = ""
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object

        Public Overrides Sub ResetDbType()
            DbType = DbType.String
        End Sub
    End Class

    ''' <summary>Parameters bind to the ? marks of the command text by position, as in OLE DB.</summary>
    Public Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly _items As New List(Of OleDbParameter)

        Public Overloads Function Add(name As String, type As OleDbType, Optional size As Integer = 0, Optional sourceColumn As String = "") As OleDbParameter
            Dim p As New OleDbParameter With {.ParameterName = name, .OleDbType = type, .Size = size, .SourceColumn = sourceColumn}
            _items.Add(p)
            Return p
        End Function

        Public Function AddWithValue(name As String, value As Object) As OleDbParameter
            Dim p As New OleDbParameter With {.ParameterName = name, .Value = value}
            _items.Add(p)
            Return p
        End Function

        Default Public Shadows ReadOnly Property Item(index As Integer) As OleDbParameter
            Get
                Return _items(index)
            End Get
        End Property

        Public Overloads Overrides Function Add(value As Object) As Integer
            _items.Add(CType(value, OleDbParameter))
            Return _items.Count - 1
        End Function

        Public Overrides Sub Clear()
            _items.Clear()
        End Sub

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return _items
            End Get
        End Property

        Public Overrides Function GetEnumerator() As IEnumerator
            Return _items.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(index As Integer) As DbParameter
            Return _items(index)
        End Function

        Protected Overrides Function GetParameter(parameterName As String) As DbParameter
            Return _items(IndexOf(parameterName))
        End Function

        Public Overrides Function IndexOf(parameterName As String) As Integer
            Return _items.FindIndex(Function(p) p.ParameterName = parameterName)
        End Function

        Public Overrides Function IndexOf(value As Object) As Integer
            Return _items.IndexOf(CType(value, OleDbParameter))
        End Function

        Public Overrides Function Contains(value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Function Contains(value As Object) As Boolean
            Return _items.Contains(CType(value, OleDbParameter))
        End Function

        Public Overrides Sub Insert(index As Integer, value As Object)
            _items.Insert(index, CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(value As Object)
            _items.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(index As Integer)
            _items.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(parameterName As String)
            _items.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(index As Integer, value As DbParameter)
            _items(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(parameterName As String, value As DbParameter)
            _items(IndexOf(parameterName)) = CType(value, OleDbParameter)
        End Sub

        Public Overrides Sub AddRange(values As Array)
            For Each v In values
                Add(v)
            Next
        End Sub

        Public Overrides Sub CopyTo(array As Array, index As Integer)
            CType(_items, ICollection).CopyTo(array, index)
        End Sub
    End Class

    ''' <summary>Hands on the rows of the inner reader; an INTEGER column (an Access AutoNumber) is read as Integer.</summary>
    Public Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly _inner As DbDataReader
        Private ReadOnly _toInt32 As Boolean()

        Friend Sub New(inner As DbDataReader)
            _inner = inner
            ReDim _toInt32(Math.Max(inner.FieldCount, 1) - 1)
            For i = 0 To inner.FieldCount - 1
                _toInt32(i) = inner.GetFieldType(i) Is GetType(Long) AndAlso String.Equals(inner.GetDataTypeName(i), "INTEGER", StringComparison.OrdinalIgnoreCase)
            Next
        End Sub

        Public Overrides Function GetValue(ordinal As Integer) As Object
            Dim v = _inner.GetValue(ordinal)
            If _toInt32(ordinal) AndAlso TypeOf v Is Long Then Return CInt(v)
            Return v
        End Function

        Public Overrides Function GetValues(values() As Object) As Integer
            Dim n = Math.Min(values.Length, FieldCount)
            For i = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Return If(_toInt32(ordinal), GetType(Integer), _inner.GetFieldType(ordinal))
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Dim t = _inner.GetSchemaTable()
            If t Is Nothing Then Return Nothing
            ' Over a join, no column is a key of the result and an outer join's columns may be empty.
            Dim bases As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For Each r As DataRow In t.Rows
                If t.Columns.Contains("BaseTableName") Then bases.Add(r("BaseTableName").ToString)
            Next
            Dim joined = bases.Count > 1
            For i = 0 To t.Rows.Count - 1
                If _toInt32(i) Then t.Rows(i)("DataType") = GetType(Integer)
                If joined Then
                    t.Rows(i)("IsKey") = False
                    t.Rows(i)("IsUnique") = False
                    t.Rows(i)("AllowDBNull") = True
                End If
            Next
            Return t
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            ' Converts with CInt, so a Long, Double or numeric string is accepted, rounded or
            ' parsed; the real OleDbDataReader.GetInt32 throws InvalidCastException unless the
            ' column already holds an Int32.
            Return CInt(GetValue(ordinal))
        End Function

        Public Overrides Function Read() As Boolean
            Return _inner.Read()
        End Function

        Public Overrides Function NextResult() As Boolean
            Return _inner.NextResult()
        End Function

        Public Overrides Sub Close()
            _inner.Close()
        End Sub

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return _inner.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return _inner.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _inner.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _inner.RecordsAffected
            End Get
        End Property

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return _inner.Depth
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function GetName(ordinal As Integer) As String
            Return _inner.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            Return _inner.GetOrdinal(name)
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return _inner.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return _inner.IsDBNull(ordinal)
        End Function

        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            Return _inner.GetBoolean(ordinal)
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return _inner.GetByte(ordinal)
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer() As Byte, bufferOffset As Integer, length As Integer) As Long
            Return _inner.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return _inner.GetChar(ordinal)
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer() As Char, bufferOffset As Integer, length As Integer) As Long
            Return _inner.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As Date
            Return _inner.GetDateTime(ordinal)
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return _inner.GetDecimal(ordinal)
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return _inner.GetDouble(ordinal)
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return _inner.GetFloat(ordinal)
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return _inner.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return _inner.GetInt16(ordinal)
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return _inner.GetInt64(ordinal)
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            Return _inner.GetString(ordinal)
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me, False)
        End Function
    End Class

    ''' <summary>Fill and Update run the commands the program sets, with the framework's adapter logic.</summary>
    Public Class OleDbDataAdapter
        Inherits DbDataAdapter

        Public Sub New()
        End Sub

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return CType(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Public Shadows Property InsertCommand As OleDbCommand
            Get
                Return CType(MyBase.InsertCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.InsertCommand = value
            End Set
        End Property

        Public Shadows Property UpdateCommand As OleDbCommand
            Get
                Return CType(MyBase.UpdateCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property
    End Class

End Namespace
