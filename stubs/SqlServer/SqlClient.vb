' Stands in for System.Data.SqlClient (the SQL Server data provider of the .NET Framework): the
' types the program uses, on the System.Data.Common base classes so that DataAdapter Fill/Update
' and the typed TableAdapters work. Each statement is translated by TraduttoreTSql and run on
' MariaDB through MySqlConnector. A reader's rows are read whole before it is returned, so several
' readers can be open on one connection (as with MultipleActiveResultSets).
Imports System.Collections
Imports System.ComponentModel
Imports System.Data.Common
Imports System.Globalization
Imports MySqlConnector

Namespace Global.System.Data.SqlClient

    Public NotInheritable Class SqlConnection
        Inherits DbConnection

        Private _stringa As String = ""
        Private _db As String = ""
        Private _origine As String = ""
        Friend ReadOnly Interna As New MySqlConnection()
        Friend Transazione As SqlTransaction

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ''' <summary>SQL Server keys: Data Source (host[,port]), Initial Catalog, User ID, Password,
        ''' Connect Timeout; the other keys (MultipleActiveResultSets, Integrated Security...) are dropped.</summary>
        Public Overrides Property ConnectionString As String
            Get
                Return _stringa
            End Get
            Set(value As String)
                _stringa = If(value, "")
                Dim sql As New DbConnectionStringBuilder() With {.ConnectionString = _stringa}
                Dim my As New MySqlConnectionStringBuilder() With {.Server = "127.0.0.1", .ConvertZeroDateTime = True, .GuidFormat = MySqlGuidFormat.None}
                For Each chiave As String In sql.Keys
                    Dim v = CStr(sql(chiave))
                    Select Case chiave.ToLowerInvariant()
                        Case "data source", "server", "address", "addr", "network address"
                            _origine = v
                            Dim parti = v.Replace("tcp:", "").Split(","c)
                            Dim host = parti(0).Split("\"c)(0).Trim()
                            my.Server = If(host = "" OrElse host = "." OrElse host.ToLowerInvariant() = "(local)", "127.0.0.1", host)
                            If parti.Length > 1 Then my.Port = CUInt(parti(1).Trim())
                        Case "initial catalog", "database"
                            _db = v
                            my.Database = v
                        Case "user id", "uid", "user"
                            my.UserID = v
                        Case "password", "pwd"
                            my.Password = v
                        Case "connect timeout", "connection timeout", "timeout"
                            my.ConnectionTimeout = CUInt(v)
                    End Select
                Next
                Interna.ConnectionString = my.ConnectionString
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return If(Interna.State = ConnectionState.Open, Interna.Database, _db)
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return _origine
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return Interna.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return Interna.State
            End Get
        End Property

        Public Overrides Sub Open()
            Interna.Open()
        End Sub

        Public Overrides Sub Close()
            If Transazione IsNot Nothing Then Transazione.Termina()
            Interna.Close()
        End Sub

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Interna.ChangeDatabase(databaseName)
        End Sub

        Public Shadows Function BeginTransaction() As SqlTransaction
            Return BeginTransaction(IsolationLevel.Unspecified)
        End Function

        Public Shadows Function BeginTransaction(iso As IsolationLevel) As SqlTransaction
            Transazione = New SqlTransaction(Me, Interna.BeginTransaction(iso), iso)
            Return Transazione
        End Function

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Return BeginTransaction(isolationLevel)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New SqlCommand() With {.Connection = Me}
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                Close()
                Interna.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public NotInheritable Class SqlTransaction
        Inherits DbTransaction

        Private _conn As SqlConnection
        Private ReadOnly _livello As IsolationLevel
        Friend ReadOnly Interna As MySqlTransaction

        Friend Sub New(conn As SqlConnection, interna As MySqlTransaction, livello As IsolationLevel)
            _conn = conn
            Me.Interna = interna
            _livello = If(livello = IsolationLevel.Unspecified, IsolationLevel.ReadCommitted, livello)
        End Sub

        ''' <summary>The connection, or Nothing once the transaction has been committed or rolled back.</summary>
        Public Shadows ReadOnly Property Connection As SqlConnection
            Get
                Return _conn
            End Get
        End Property

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return _conn
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return _livello
            End Get
        End Property

        Public Overrides Sub Commit()
            Attiva().Commit()
            Termina()
        End Sub

        Public Overrides Sub Rollback()
            Attiva().Rollback()
            Termina()
        End Sub

        Private Function Attiva() As MySqlTransaction
            If _conn Is Nothing Then Throw New InvalidOperationException("This SqlTransaction has completed; it is no longer usable.")
            Return Interna
        End Function

        Friend Sub Termina()
            If _conn IsNot Nothing AndAlso _conn.Transazione Is Me Then _conn.Transazione = Nothing
            _conn = Nothing
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _conn IsNot Nothing Then
                Interna.Dispose()
                Termina()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public NotInheritable Class SqlCommand
        Inherits DbCommand

        Private _ultimoTesto As String
        Private _traduzione As String
        Private ReadOnly _parametri As New SqlParameterCollection()
        Private Shared ReadOnly ParametriProcedure As New Dictionary(Of String, IList(Of String))(StringComparer.OrdinalIgnoreCase)

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As SqlConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Sub New(cmdText As String, connection As SqlConnection, transaction As SqlTransaction)
            Me.New(cmdText, connection)
            Me.Transaction = transaction
        End Sub

        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean = True
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both
        Public Shadows Property Connection As SqlConnection
        ''' <summary>Kept for the callers: a command always runs in the open transaction of its connection, if any.</summary>
        Public Shadows Property Transaction As SqlTransaction

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return Connection
            End Get
            Set(value As DbConnection)
                Connection = CType(value, SqlConnection)
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return Transaction
            End Get
            Set(value As DbTransaction)
                Transaction = CType(value, SqlTransaction)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As SqlParameterCollection
            Get
                Return _parametri
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _parametri
            End Get
        End Property

        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New SqlParameter()
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using c = Prepara()
                Return c.ExecuteNonQuery()
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using r = ExecuteReader()
                Return If(r.Read(), r.GetValue(0), Nothing)
            End Using
        End Function

        Public Shadows Function ExecuteReader() As SqlDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(behavior As CommandBehavior) As SqlDataReader
            Dim risultati As New List(Of SqlDataReader.Risultato)
            Dim righe As Integer
            Using c = Prepara(), r = c.ExecuteReader()
                Do
                    If r.FieldCount > 0 Then risultati.Add(New SqlDataReader.Risultato(r))
                Loop While r.NextResult()
                righe = r.RecordsAffected
            End Using
            Return New SqlDataReader(risultati, righe, If((behavior And CommandBehavior.CloseConnection) <> 0, Connection, Nothing))
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

        ' The MariaDB command: translated text, the connection's open transaction, the parameter values.
        Private Function Prepara() As MySqlCommand
            If Connection Is Nothing Then Throw New InvalidOperationException("Connection property has not been initialized.")
            If Connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("The command requires an open and available Connection. The connection's current state is closed.")
            End If
            If CommandType <> CommandType.Text Then Throw New NotSupportedException("CommandType " & CommandType.ToString())
            If _ultimoTesto <> CommandText OrElse _traduzione Is Nothing Then
                _traduzione = TraduttoreTSql.Traduci(CommandText, AddressOf ParametriDi)
                _ultimoTesto = CommandText
            End If
            Dim c As New MySqlCommand(_traduzione, Connection.Interna, TransazioneAttiva()) With {.CommandTimeout = CommandTimeout}
            For Each p As SqlParameter In _parametri
                If p.Direction <> ParameterDirection.Input AndAlso p.Direction <> ParameterDirection.InputOutput Then Continue For
                If p.Value Is Nothing Then
                    Throw New InvalidOperationException(String.Format("The parameterized query '{0}' expects the parameter '{1}', which was not supplied.", CommandText, p.ParameterName))
                End If
                c.Parameters.AddWithValue(p.ParameterName, p.ValoreDaInviare())
            Next
            Return c
        End Function

        Private Function TransazioneAttiva() As MySqlTransaction
            Return If(Connection.Transazione Is Nothing, Nothing, Connection.Transazione.Interna)
        End Function

        ' Parameter names of a stored procedure in order, read once from information_schema.
        Private Function ParametriDi(procedura As String) As IList(Of String)
            SyncLock ParametriProcedure
                Dim nomi As IList(Of String) = Nothing
                If ParametriProcedure.TryGetValue(procedura, nomi) Then Return nomi
                nomi = New List(Of String)
                Using c As New MySqlCommand("SELECT PARAMETER_NAME FROM information_schema.PARAMETERS WHERE SPECIFIC_SCHEMA = DATABASE() " &
                                            "AND SPECIFIC_NAME = @p AND ROUTINE_TYPE = 'PROCEDURE' ORDER BY ORDINAL_POSITION", Connection.Interna, TransazioneAttiva())
                    c.Parameters.AddWithValue("@p", procedura)
                    Using r = c.ExecuteReader()
                        While r.Read()
                            nomi.Add(r.GetString(0))
                        End While
                    End Using
                End Using
                If nomi.Count > 0 Then ParametriProcedure(procedura) = nomi
                Return nomi
            End SyncLock
        End Function
    End Class

    Public NotInheritable Class SqlParameter
        Inherits DbParameter

        Private _tipo As SqlDbType = SqlDbType.NVarChar
        Private _tipoDato As Boolean

        Public Sub New()
        End Sub

        Public Sub New(parameterName As String, value As Object)
            Me.ParameterName = parameterName
            Me.Value = value
        End Sub

        Public Sub New(parameterName As String, dbType As SqlDbType)
            Me.ParameterName = parameterName
            SqlDbType = dbType
        End Sub

        Public Sub New(parameterName As String, dbType As SqlDbType, size As Integer)
            Me.New(parameterName, dbType)
            Me.Size = size
        End Sub

        Public Sub New(parameterName As String, dbType As SqlDbType, size As Integer, sourceColumn As String)
            Me.New(parameterName, dbType, size)
            Me.SourceColumn = sourceColumn
        End Sub

        Public Sub New(parameterName As String, dbType As SqlDbType, size As Integer, direction As ParameterDirection, isNullable As Boolean,
                       precision As Byte, scale As Byte, sourceColumn As String, sourceVersion As DataRowVersion, value As Object)
            Me.New(parameterName, dbType, size, sourceColumn)
            Me.Direction = direction
            Me.IsNullable = isNullable
            Me.Precision = precision
            Me.Scale = scale
            Me.SourceVersion = sourceVersion
            Me.Value = value
        End Sub

        Public Sub New(parameterName As String, dbType As SqlDbType, size As Integer, direction As ParameterDirection, precision As Byte, scale As Byte,
                       sourceColumn As String, sourceVersion As DataRowVersion, sourceColumnNullMapping As Boolean, value As Object,
                       xmlSchemaCollectionDatabase As String, xmlSchemaCollectionOwningSchema As String, xmlSchemaCollectionName As String)
            Me.New(parameterName, dbType, size, direction, False, precision, scale, sourceColumn, sourceVersion, value)
            Me.SourceColumnNullMapping = sourceColumnNullMapping
        End Sub

        Public Property SqlDbType As SqlDbType
            Get
                Return _tipo
            End Get
            Set(value As SqlDbType)
                _tipo = value
                _tipoDato = True
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            _tipo = SqlDbType.NVarChar
            _tipoDato = False
        End Sub

        Public Overrides Property ParameterName As String = ""
        ''' <summary>Not read by the stand-in, which goes by SqlDbType.</summary>
        Public Overrides Property DbType As DbType = DbType.String
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Shadows Property Precision As Byte
        Public Shadows Property Scale As Byte
        ''' <summary>Nothing means "not supplied": the command then fails, as with SQL Server. DBNull.Value sends NULL.</summary>
        Public Overrides Property Value As Object

        Public Overrides Function ToString() As String
            Return ParameterName
        End Function

        ' The value converted to the parameter's type as SqlClient does (strings read with the current
        ' culture, text cut to Size, money rounded to 4 decimals).
        Friend Function ValoreDaInviare() As Object
            Dim v = Value
            If v Is Nothing OrElse TypeOf v Is DBNull OrElse Not _tipoDato Then Return v
            Dim cult = CultureInfo.CurrentCulture
            Try
                Select Case _tipo
                    Case SqlDbType.Int : Return Convert.ToInt32(v, cult)
                    Case SqlDbType.BigInt : Return Convert.ToInt64(v, cult)
                    Case SqlDbType.SmallInt : Return Convert.ToInt16(v, cult)
                    Case SqlDbType.TinyInt : Return Convert.ToByte(v, cult)
                    Case SqlDbType.Bit : Return Convert.ToBoolean(v, cult)
                    Case SqlDbType.Real : Return Convert.ToSingle(v, cult)
                    Case SqlDbType.Float : Return Convert.ToDouble(v, cult)
                    Case SqlDbType.Decimal : Return Convert.ToDecimal(v, cult)
                    Case SqlDbType.Money, SqlDbType.SmallMoney : Return Math.Round(Convert.ToDecimal(v, cult), 4)
                    Case SqlDbType.DateTime, SqlDbType.SmallDateTime, SqlDbType.Date, SqlDbType.DateTime2 : Return Convert.ToDateTime(v, cult)
                    Case SqlDbType.Char, SqlDbType.NChar, SqlDbType.VarChar, SqlDbType.NVarChar, SqlDbType.Text, SqlDbType.NText
                        Dim s = Convert.ToString(v, cult)
                        Return If(Size > 0 AndAlso s.Length > Size, s.Substring(0, Size), s)
                End Select
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                Throw New InvalidCastException(String.Format("Failed to convert parameter value from a {0} to a {1}.", v.GetType().Name, _tipo), ex)
            End Try
            Return v
        End Function
    End Class

    <ListBindable(False)>
    Public NotInheritable Class SqlParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly _lista As New List(Of SqlParameter)

        Friend Sub New()
        End Sub

        Public Overloads Function Add(value As SqlParameter) As SqlParameter
            _lista.Add(value)
            Return value
        End Function

        Public Overrides Function Add(value As Object) As Integer
            _lista.Add(CType(value, SqlParameter))
            Return _lista.Count - 1
        End Function

        Public Overloads Function Add(parameterName As String, sqlDbType As SqlDbType) As SqlParameter
            Return Add(New SqlParameter(parameterName, sqlDbType))
        End Function

        Public Overloads Function Add(parameterName As String, sqlDbType As SqlDbType, size As Integer) As SqlParameter
            Return Add(New SqlParameter(parameterName, sqlDbType, size))
        End Function

        Public Overloads Function Add(parameterName As String, sqlDbType As SqlDbType, size As Integer, sourceColumn As String) As SqlParameter
            Return Add(New SqlParameter(parameterName, sqlDbType, size, sourceColumn))
        End Function

        Public Function AddWithValue(parameterName As String, value As Object) As SqlParameter
            Return Add(New SqlParameter(parameterName, value))
        End Function

        Public Overrides Sub AddRange(values As Array)
            For Each v In values
                Add(v)
            Next
        End Sub

        Default Public Shadows Property Item(index As Integer) As SqlParameter
            Get
                Return _lista(index)
            End Get
            Set(value As SqlParameter)
                _lista(index) = value
            End Set
        End Property

        Default Public Shadows Property Item(parameterName As String) As SqlParameter
            Get
                Return _lista(Indice(parameterName))
            End Get
            Set(value As SqlParameter)
                _lista(Indice(parameterName)) = value
            End Set
        End Property

        Private Function Indice(parameterName As String) As Integer
            Dim i = IndexOf(parameterName)
            If i < 0 Then Throw New IndexOutOfRangeException(String.Format("An SqlParameter with ParameterName '{0}' is not contained by this SqlParameterCollection.", parameterName))
            Return i
        End Function

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return _lista.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return _lista
            End Get
        End Property

        Public Overrides Sub Clear()
            _lista.Clear()
        End Sub

        Public Overrides Function Contains(value As Object) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Function Contains(value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(array As Array, index As Integer)
            CType(_lista, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return _lista.GetEnumerator()
        End Function

        Public Overrides Function IndexOf(value As Object) As Integer
            Return _lista.IndexOf(TryCast(value, SqlParameter))
        End Function

        Public Overrides Function IndexOf(parameterName As String) As Integer
            Return _lista.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(index As Integer, value As Object)
            _lista.Insert(index, CType(value, SqlParameter))
        End Sub

        Public Overrides Sub Remove(value As Object)
            _lista.Remove(CType(value, SqlParameter))
        End Sub

        Public Overrides Sub RemoveAt(index As Integer)
            _lista.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(parameterName As String)
            _lista.RemoveAt(Indice(parameterName))
        End Sub

        Protected Overrides Function GetParameter(index As Integer) As DbParameter
            Return _lista(index)
        End Function

        Protected Overrides Function GetParameter(parameterName As String) As DbParameter
            Return _lista(Indice(parameterName))
        End Function

        Protected Overrides Sub SetParameter(index As Integer, value As DbParameter)
            _lista(index) = CType(value, SqlParameter)
        End Sub

        Protected Overrides Sub SetParameter(parameterName As String, value As DbParameter)
            _lista(Indice(parameterName)) = CType(value, SqlParameter)
        End Sub
    End Class

    Public NotInheritable Class SqlDataReader
        Inherits DbDataReader

        ' One result set, read whole.
        Friend NotInheritable Class Risultato
            Public ReadOnly Nomi As String()
            Public ReadOnly Tipi As Type()
            Public ReadOnly NomiTipo As String()
            Public ReadOnly Righe As New List(Of Object())

            Public Sub New(r As MySqlDataReader)
                Dim n = r.FieldCount
                ReDim Nomi(n - 1), Tipi(n - 1), NomiTipo(n - 1)
                For i = 0 To n - 1
                    Nomi(i) = r.GetName(i)
                    Tipi(i) = r.GetFieldType(i)
                    NomiTipo(i) = r.GetDataTypeName(i)
                Next
                While r.Read()
                    Dim valori(n - 1) As Object
                    r.GetValues(valori)
                    Righe.Add(valori)
                End While
            End Sub
        End Class

        Private ReadOnly _risultati As List(Of Risultato)
        Private ReadOnly _righeToccate As Integer
        Private ReadOnly _connDaChiudere As SqlConnection
        Private _n As Integer
        Private _riga As Integer = -1
        Private _chiuso As Boolean

        Friend Sub New(risultati As List(Of Risultato), righeToccate As Integer, connDaChiudere As SqlConnection)
            _risultati = risultati
            _righeToccate = righeToccate
            _connDaChiudere = connDaChiudere
        End Sub

        Private ReadOnly Property Corrente As Risultato
            Get
                Return If(_n < _risultati.Count, _risultati(_n), Nothing)
            End Get
        End Property

        Private ReadOnly Property Riga As Object()
            Get
                If _chiuso OrElse Corrente Is Nothing OrElse _riga < 0 OrElse _riga >= Corrente.Righe.Count Then
                    Throw New InvalidOperationException("Invalid attempt to read when no data is present.")
                End If
                Return Corrente.Righe(_riga)
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            If _chiuso OrElse Corrente Is Nothing Then Return False
            If _riga < Corrente.Righe.Count Then _riga += 1
            Return _riga < Corrente.Righe.Count
        End Function

        Public Overrides Function NextResult() As Boolean
            If _chiuso OrElse _n >= _risultati.Count Then Return False
            _n += 1
            _riga = -1
            Return _n < _risultati.Count
        End Function

        Public Overrides Sub Close()
            If _chiuso Then Return
            _chiuso = True
            If _connDaChiudere IsNot Nothing Then _connDaChiudere.Close()
        End Sub

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return If(Corrente Is Nothing, 0, Corrente.Nomi.Length)
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return Corrente IsNot Nothing AndAlso Corrente.Righe.Count > 0
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _chiuso
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _righeToccate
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
            Return Corrente.Nomi(ordinal)
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            If Corrente IsNot Nothing Then
                Dim i = Array.IndexOf(Corrente.Nomi, name)
                If i < 0 Then i = Array.FindIndex(Corrente.Nomi, Function(x) String.Equals(x, name, StringComparison.OrdinalIgnoreCase))
                If i >= 0 Then Return i
            End If
            Throw New IndexOutOfRangeException(name)
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Return Corrente.Tipi(ordinal)
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return Corrente.NomiTipo(ordinal)
        End Function

        Public Overrides Function GetValue(ordinal As Integer) As Object
            Return Riga(ordinal)
        End Function

        Public Overrides Function GetValues(values() As Object) As Integer
            Dim n = Math.Min(values.Length, FieldCount)
            Array.Copy(Riga, values, n)
            Return n
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return TypeOf Riga(ordinal) Is DBNull
        End Function

        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            Return Convert.ToBoolean(Riga(ordinal))
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return Convert.ToByte(Riga(ordinal))
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return Convert.ToChar(Riga(ordinal))
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As Date
            Return Convert.ToDateTime(Riga(ordinal))
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return Convert.ToDecimal(Riga(ordinal))
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return Convert.ToDouble(Riga(ordinal))
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return Convert.ToSingle(Riga(ordinal))
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Dim v = Riga(ordinal)
            Return If(TypeOf v Is Guid, DirectCast(v, Guid), New Guid(CStr(v)))
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return Convert.ToInt16(Riga(ordinal))
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return Convert.ToInt32(Riga(ordinal))
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return Convert.ToInt64(Riga(ordinal))
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            Return CStr(Riga(ordinal))
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer() As Byte, bufferOffset As Integer, length As Integer) As Long
            Throw New NotSupportedException("GetBytes")
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer() As Char, bufferOffset As Integer, length As Integer) As Long
            Throw New NotSupportedException("GetChars")
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        ''' <summary>Names and types only: no key or nullability information, as SqlClient without KeyInfo.</summary>
        Public Overrides Function GetSchemaTable() As DataTable
            If Corrente Is Nothing Then Return Nothing
            Dim t As New DataTable("SchemaTable")
            t.Columns.Add("ColumnName", GetType(String))
            t.Columns.Add("ColumnOrdinal", GetType(Integer))
            t.Columns.Add("DataType", GetType(Type))
            t.Columns.Add("AllowDBNull", GetType(Boolean))
            For i = 0 To FieldCount - 1
                t.Rows.Add(GetName(i), i, GetFieldType(i), True)
            Next
            Return t
        End Function
    End Class

    Public NotInheritable Class SqlDataAdapter
        Inherits DbDataAdapter

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As SqlCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Shadows Property SelectCommand As SqlCommand
            Get
                Return CType(MyBase.SelectCommand, SqlCommand)
            End Get
            Set(value As SqlCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Public Shadows Property InsertCommand As SqlCommand
            Get
                Return CType(MyBase.InsertCommand, SqlCommand)
            End Get
            Set(value As SqlCommand)
                MyBase.InsertCommand = value
            End Set
        End Property

        Public Shadows Property UpdateCommand As SqlCommand
            Get
                Return CType(MyBase.UpdateCommand, SqlCommand)
            End Get
            Set(value As SqlCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property

        Public Shadows Property DeleteCommand As SqlCommand
            Get
                Return CType(MyBase.DeleteCommand, SqlCommand)
            End Get
            Set(value As SqlCommand)
                MyBase.DeleteCommand = value
            End Set
        End Property
    End Class

End Namespace
