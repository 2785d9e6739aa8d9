' Stand-in for System.Data.OleDb (Jet / Access through OLE DB) over SQLite, built into the program
' only off Windows; see OleDbConnection.vb. This file: OleDbCommand, which translates the Jet SQL
' (JetSql.vb) and runs it through Mono.Data.Sqlite, OleDbParameter(Collection), OleDbType and
' OleDbDataReader. Parameters bind as Jet binds them: by position, a name used twice being one
' parameter; when every marker is a name found in the collection they bind by name.
' DateTime values are written as text "yyyy-MM-dd HH:mm:ss", Booleans as 1/0.
Imports System.Collections
Imports System.Data.Common
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Runs command text through SQLite. Each execute builds a fresh SqliteCommand from the
    ''' translated text, binds the converted parameter values in marker order and runs it, turning a
    ''' SqliteException into an OleDbException. A reader keeps its SqliteCommand and disposes it on
    ''' Close. Unlike the framework's command, CommandTimeout and CommandType are stored but never
    ''' used, so the text is always run as SQL. No check is made that a command on a connection with
    ''' a pending transaction has that transaction set, where the framework throws
    ''' InvalidOperationException.
    ''' </summary>
    Public NotInheritable Class OleDbCommand
        Inherits DbCommand
        Implements ICloneable

        Private _connection As OleDbConnection
        Private _transaction As OleDbTransaction
        Private ReadOnly _parameters As New OleDbParameterCollection()
        Private _text As String = ""

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            _text = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            _text = cmdText
            _connection = connection
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection, transaction As OleDbTransaction)
            Me.New(cmdText, connection)
            _transaction = transaction
        End Sub

        Public Overrides Property CommandText As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
            End Set
        End Property

        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean = True
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both

        Public Shadows Property Connection As OleDbConnection
            Get
                Return _connection
            End Get
            Set(value As OleDbConnection)
                _connection = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
            Set(value As DbConnection)
                _connection = DirectCast(value, OleDbConnection)
            End Set
        End Property

        Public Shadows Property Transaction As OleDbTransaction
            Get
                Return _transaction
            End Get
            Set(value As OleDbTransaction)
                _transaction = value
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return _transaction
            End Get
            Set(value As DbTransaction)
                _transaction = DirectCast(value, OleDbTransaction)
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

        ''' <summary>The SQLite command for this text and these parameters.</summary>
        Private Function ToSqlite() As SqliteCommand
            If _connection Is Nothing Then Throw New InvalidOperationException("Connection property has not been initialized.")
            If _connection.State <> ConnectionState.Open Then Throw New InvalidOperationException("The connection's current state is closed.")
            Dim jet As New JetSql(_text)
            Dim cmd As New SqliteCommand(jet.Sql, _connection.Sqlite)
            If _transaction IsNot Nothing Then cmd.Transaction = _transaction.Sqlite
            Dim byName = jet.Markers.Count > 0 AndAlso jet.Markers.TrueForAll(Function(m) m.StartsWith("@") AndAlso _parameters.IndexOf(m) >= 0)
            If Not byName AndAlso _parameters.Count < jet.Markers.Count Then
                cmd.Dispose()
                Throw New OleDbException("No value given for one or more required parameters.", Nothing)
            End If
            For i = 0 To jet.Markers.Count - 1
                Dim p = If(byName, _parameters(jet.Markers(i)), _parameters(i))
                ' Only Value is bound: OleDbType, Size, Precision, Scale and Direction are
                ' ignored, so output parameters never receive a value after execution as they do
                ' with the framework's provider.
                cmd.Parameters.AddWithValue("@p" & (i + 1), SqliteValue(p.Value))
            Next
            Return cmd
        End Function

        ''' <summary>A value in the form the database keeps it (see contracts: dates, yes/no).</summary>
        Friend Shared Function SqliteValue(v As Object) As Object
            If v Is Nothing Then Return DBNull.Value
            If TypeOf v Is Date Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
            If TypeOf v Is Decimal Then Return Convert.ToDouble(v)
            If TypeOf v Is [Enum] Then Return Convert.ToInt64(v)
            If TypeOf v Is Char Then Return v.ToString()
            Return v
        End Function

        Private Shared Function Wrap(ex As SqliteException) As OleDbException
            Return New OleDbException(ex.Message, ex)
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using cmd = ToSqlite()
                Try
                    Return cmd.ExecuteNonQuery()
                Catch ex As SqliteException
                    Throw Wrap(ex)
                End Try
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using cmd = ToSqlite()
                Try
                    Return cmd.ExecuteScalar()
                Catch ex As SqliteException
                    Throw Wrap(ex)
                End Try
            End Using
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(behavior As CommandBehavior) As OleDbDataReader
            Dim cmd = ToSqlite()
            Try
                Return New OleDbDataReader(cmd.ExecuteReader(behavior), cmd)
            Catch ex As SqliteException
                cmd.Dispose()
                Throw Wrap(ex)
            End Try
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

        ''' <summary>
        ''' Does nothing here, where the framework's Prepare asks the provider to prepare the
        ''' command.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        ''' <summary>
        ''' Does nothing here, unlike the framework's Cancel, which tries to stop a running command.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim c As New OleDbCommand(_text, _connection, _transaction) With {.CommandTimeout = CommandTimeout, .CommandType = CommandType, .UpdatedRowSource = UpdatedRowSource}
            For Each p As OleDbParameter In _parameters
                c.Parameters.Add(DirectCast(p.Clone(), OleDbParameter))
            Next
            Return c
        End Function
    End Class

    ''' <summary>
    ''' Only part of the framework's OleDbType members, each with the framework's number.
    ''' </summary>
    Public Enum OleDbType
        Empty = 0
        SmallInt = 2
        [Integer] = 3
        [Single] = 4
        [Double] = 5
        Currency = 6
        [Date] = 7
        BSTR = 8
        [Boolean] = 11
        [Variant] = 12
        [Decimal] = 14
        TinyInt = 16
        BigInt = 20
        Numeric = 131
        DBDate = 133
        DBTimeStamp = 135
        [Char] = 129
        WChar = 130
        VarChar = 200
        LongVarChar = 201
        VarWChar = 202
        LongVarWChar = 203
    End Enum

    Public NotInheritable Class OleDbParameter
        Inherits DbParameter
        Implements ICloneable

        Private _name As String = ""
        Private _sourceColumn As String = ""

        Public Sub New()
        End Sub

        Public Sub New(name As String, value As Object)
            _name = name
            Me.Value = value
        End Sub

        Public Sub New(name As String, dataType As OleDbType)
            _name = name
            OleDbType = dataType
        End Sub

        Public Sub New(name As String, dataType As OleDbType, size As Integer)
            Me.New(name, dataType)
            Me.Size = size
        End Sub

        Public Sub New(name As String, dataType As OleDbType, size As Integer, sourceColumn As String)
            Me.New(name, dataType, size)
            Me.SourceColumn = sourceColumn
        End Sub

        ''' <summary>
        ''' OleDbType and DbType are kept apart here: setting one does not change the other, and
        ''' setting Value infers neither. The framework's parameter keeps them in step and infers
        ''' the type from the value, and its ResetDbType also goes by the value rather than always
        ''' to String.
        ''' </summary>
        Public Property OleDbType As OleDbType = OleDbType.VarWChar
        Public Overrides Property DbType As DbType = DbType.String
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object
        Public Property Precision As Byte
        Public Property Scale As Byte

        Public Overrides Property ParameterName As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = If(value, "")
            End Set
        End Property

        Public Overrides Property SourceColumn As String
            Get
                Return _sourceColumn
            End Get
            Set(value As String)
                _sourceColumn = If(value, "")
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            DbType = DbType.String
        End Sub

        Public Function Clone() As Object Implements ICloneable.Clone
            Return MemberwiseClone()
        End Function

        Public Overrides Function ToString() As String
            Return _name
        End Function
    End Class

    Public NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly _list As New List(Of OleDbParameter)

        ''' <summary>
        ''' Neither Add checks its argument. Nothing and parameters already held by another
        ''' collection are accepted, where the framework throws ArgumentNullException or
        ''' ArgumentException.
        ''' </summary>
        Public Overloads Function Add(value As OleDbParameter) As OleDbParameter
            _list.Add(value)
            Return value
        End Function

        Public Overloads Overrides Function Add(value As Object) As Integer
            _list.Add(DirectCast(value, OleDbParameter))
            Return _list.Count - 1
        End Function

        Public Overloads Function Add(name As String, dataType As OleDbType) As OleDbParameter
            Return Add(New OleDbParameter(name, dataType))
        End Function

        Public Overloads Function Add(name As String, dataType As OleDbType, size As Integer) As OleDbParameter
            Return Add(New OleDbParameter(name, dataType, size))
        End Function

        Public Overloads Function Add(name As String, dataType As OleDbType, size As Integer, sourceColumn As String) As OleDbParameter
            Return Add(New OleDbParameter(name, dataType, size, sourceColumn))
        End Function

        Public Function AddWithValue(name As String, value As Object) As OleDbParameter
            Return Add(New OleDbParameter(name, value))
        End Function

        Public Overrides Sub AddRange(values As Array)
            For Each v In values
                Add(v)
            Next
        End Sub

        Public Overrides Sub Clear()
            _list.Clear()
        End Sub

        Public Overrides Function Contains(value As Object) As Boolean
            Return _list.Contains(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function Contains(value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(array As Array, index As Integer)
            DirectCast(_list, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Public Overrides Function GetEnumerator() As IEnumerator
            Return _list.GetEnumerator()
        End Function

        Public Overrides Function IndexOf(value As Object) As Integer
            Return _list.IndexOf(TryCast(value, OleDbParameter))
        End Function

        ''' <summary>By name, with or without the leading @, in any case.</summary>
        Public Overrides Function IndexOf(parameterName As String) As Integer
            ' The framework's lookup does not strip the @, so there "@a" and "a" are different
            ' names.
            Dim n = parameterName.TrimStart("@"c)
            Return _list.FindIndex(Function(p) String.Equals(p.ParameterName.TrimStart("@"c), n, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(index As Integer, value As Object)
            _list.Insert(index, DirectCast(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(value As Object)
            _list.Remove(DirectCast(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(index As Integer)
            _list.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(parameterName As String)
            _list.RemoveAt(IndexOf(parameterName))
        End Sub

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return _list
            End Get
        End Property

        Default Public Shadows Property Item(index As Integer) As OleDbParameter
            Get
                Return _list(index)
            End Get
            Set(value As OleDbParameter)
                _list(index) = value
            End Set
        End Property

        Default Public Shadows Property Item(parameterName As String) As OleDbParameter
            Get
                Dim i = IndexOf(parameterName)
                If i < 0 Then Throw New IndexOutOfRangeException("No parameter " & parameterName)
                Return _list(i)
            End Get
            Set(value As OleDbParameter)
                ' Assigning to an unknown name indexes -1 and throws ArgumentOutOfRangeException,
                ' not the IndexOutOfRangeException that the getter and the framework give.
                _list(IndexOf(parameterName)) = value
            End Set
        End Property

        Protected Overrides Function GetParameter(index As Integer) As DbParameter
            Return _list(index)
        End Function

        Protected Overrides Function GetParameter(parameterName As String) As DbParameter
            Return Item(parameterName)
        End Function

        Protected Overrides Sub SetParameter(index As Integer, value As DbParameter)
            _list(index) = DirectCast(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(parameterName As String, value As DbParameter)
            Item(parameterName) = DirectCast(value, OleDbParameter)
        End Sub
    End Class

    ''' <summary>The SQLite reader; column types follow the declared types (see contracts).</summary>
    Public NotInheritable Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly _r As SqliteDataReader
        Private ReadOnly _cmd As SqliteCommand

        Friend Sub New(r As SqliteDataReader, cmd As SqliteCommand)
            _r = r
            _cmd = cmd
        End Sub

        Public Overrides Sub Close()
            _r.Close()
            _cmd.Dispose()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return _r.Depth
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return _r.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return _r.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _r.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _r.RecordsAffected
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return _r.GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return _r.GetValue(_r.GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            Return _r.Read()
        End Function

        Public Overrides Function NextResult() As Boolean
            Return _r.NextResult()
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Return _r.GetSchemaTable()
        End Function

        Public Overrides Function GetName(ordinal As Integer) As String
            Return _r.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            Return _r.GetOrdinal(name)
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            ' Gives the column's declared SQLite type as written (empty for a computed column),
            ' where the framework's reader gives OLE DB type names.
            Return _r.GetDataTypeName(ordinal)
        End Function

        ''' <summary>
        ''' A computed column (sum, expression) has no declared type, and SQLite would type it by its
        ''' first row: a whole first sum would make the column Long and cut the cents of the next.
        ''' Numbers of computed columns are Decimal, as Jet gives sums of Currency.
        ''' </summary>
        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Dim t As Type = _r.GetFieldType(ordinal)
            If _r.GetDataTypeName(ordinal) = "" AndAlso (t Is GetType(Long) OrElse t Is GetType(Double)) Then Return GetType(Decimal)
            Return t
        End Function

        Public Overrides Function GetValue(ordinal As Integer) As Object
            Return _r.GetValue(ordinal)
        End Function

        Public Overrides Function GetValues(values() As Object) As Integer
            Return _r.GetValues(values)
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return _r.IsDBNull(ordinal)
        End Function

        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            ' The typed getters go through Convert, so a stored 1 reads as True and a stored date
            ' text reads as a Date. The framework's reader throws InvalidCastException when the
            ' stored type differs from the one asked for.
            Return Convert.ToBoolean(_r.GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return Convert.ToByte(_r.GetValue(ordinal))
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer() As Byte, bufferOffset As Integer, length As Integer) As Long
            Return _r.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return _r.GetChar(ordinal)
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer() As Char, bufferOffset As Integer, length As Integer) As Long
            Return _r.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As Date
            Return Convert.ToDateTime(_r.GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return Convert.ToDecimal(_r.GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return Convert.ToDouble(_r.GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return Convert.ToSingle(_r.GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return _r.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return Convert.ToInt16(_r.GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return Convert.ToInt32(_r.GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return Convert.ToInt64(_r.GetValue(ordinal))
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            Return Convert.ToString(_r.GetValue(ordinal))
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function
    End Class

End Namespace
