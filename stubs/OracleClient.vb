' Stand-in for the Oracle.DataAccess.Client provider (Oracle cannot be had here).
' Each connection hands on to MySqlConnector against MariaDB, switched to sql_mode ORACLE so that
' the program's Oracle SQL (NVL, DECODE, SYSDATE, DUAL) runs as written.
Imports System.Data.Common
Imports MySqlConnector

Namespace Oracle.DataAccess.Client

    ''' <summary>
    ''' Implements only IDisposable, unlike ODP.NET's OracleConnection, which derives from
    ''' DbConnection, so nothing here can hand this stub to code that expects a DbConnection.
    ''' </summary>
    Public Class OracleConnection
        Implements IDisposable

        Friend ReadOnly Inner As MySqlConnection

        Public Sub New()
            Inner = New MySqlConnection()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Inner = New MySqlConnection(connectionString)
        End Sub

        Public Property ConnectionString As String
            Get
                Return Inner.ConnectionString
            End Get
            Set(ByVal value As String)
                Inner.ConnectionString = value
            End Set
        End Property

        Public ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            Inner.Open()
            Using cmd As New MySqlCommand("SET SESSION sql_mode='ORACLE'", Inner)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' Implements only IDisposable, whereas ODP.NET's OracleCommand derives from DbCommand and also
    ''' has CommandType, Transaction and BindByName, none of which this stub offers.
    ''' </summary>
    Public Class OracleCommand
        Implements IDisposable

        Private ReadOnly mCmd As New MySqlCommand()
        Private mConnection As OracleConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal commandText As String, ByVal connection As OracleConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        ''' <summary>Oracle takes the full-width space (U+3000) as white space; MariaDB does not, so
        ''' it is turned into a plain space outside string literals.</summary>
        Public Property CommandText As String
            Get
                Return mCmd.CommandText
            End Get
            Set(ByVal value As String)
                Dim sb As New System.Text.StringBuilder(If(value, ""))
                Dim inQuote As Boolean = False
                For i As Integer = 0 To sb.Length - 1
                    If sb(i) = "'"c Then
                        inQuote = Not inQuote
                    ElseIf sb(i) = ChrW(&H3000) AndAlso Not inQuote Then
                        sb(i) = " "c
                    End If
                Next
                mCmd.CommandText = sb.ToString()
            End Set
        End Property

        Public Property Connection As OracleConnection
            Get
                Return mConnection
            End Get
            Set(ByVal value As OracleConnection)
                mConnection = value
                mCmd.Connection = If(value Is Nothing, Nothing, value.Inner)
            End Set
        End Property

        Public ReadOnly Property Parameters As MySqlParameterCollection
            Get
                Return mCmd.Parameters
            End Get
        End Property

        Public Function ExecuteReader() As OracleDataReader
            Return New OracleDataReader(mCmd.ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return mCmd.ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return mCmd.ExecuteScalar()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            mCmd.Dispose()
        End Sub
    End Class

    ''' <summary>Reads the rows of an OracleCommand; every member hands on to MySqlConnector's
    ''' reader, so DataTable.Load can take it.</summary>
    Public Class OracleDataReader
        Inherits DbDataReader

        Private ReadOnly r As MySqlDataReader

        Friend Sub New(ByVal reader As MySqlDataReader)
            r = reader
        End Sub

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return r.Depth
            End Get
        End Property
        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return r.FieldCount
            End Get
        End Property
        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return r.HasRows
            End Get
        End Property
        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return r.IsClosed
            End Get
        End Property
        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return r.RecordsAffected
            End Get
        End Property
        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return r(ordinal)
            End Get
        End Property
        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return r(name)
            End Get
        End Property
        Public Overrides Function GetBoolean(ByVal i As Integer) As Boolean
            Return r.GetBoolean(i)
        End Function
        Public Overrides Function GetByte(ByVal i As Integer) As Byte
            Return r.GetByte(i)
        End Function
        Public Overrides Function GetBytes(ByVal i As Integer, ByVal fieldOffset As Long, ByVal buffer() As Byte, ByVal bufferoffset As Integer, ByVal length As Integer) As Long
            Return r.GetBytes(i, fieldOffset, buffer, bufferoffset, length)
        End Function
        Public Overrides Function GetChar(ByVal i As Integer) As Char
            Return r.GetChar(i)
        End Function
        Public Overrides Function GetChars(ByVal i As Integer, ByVal fieldoffset As Long, ByVal buffer() As Char, ByVal bufferoffset As Integer, ByVal length As Integer) As Long
            Return r.GetChars(i, fieldoffset, buffer, bufferoffset, length)
        End Function
        Public Overrides Function GetDataTypeName(ByVal i As Integer) As String
            Return r.GetDataTypeName(i)
        End Function
        Public Overrides Function GetDateTime(ByVal i As Integer) As Date
            Return r.GetDateTime(i)
        End Function
        Public Overrides Function GetDecimal(ByVal i As Integer) As Decimal
            Return r.GetDecimal(i)
        End Function
        Public Overrides Function GetDouble(ByVal i As Integer) As Double
            Return r.GetDouble(i)
        End Function
        Public Overrides Function GetEnumerator() As IEnumerator
            Return DirectCast(r, IEnumerable).GetEnumerator()
        End Function
        Public Overrides Function GetFieldType(ByVal i As Integer) As Type
            Return r.GetFieldType(i)
        End Function
        Public Overrides Function GetFloat(ByVal i As Integer) As Single
            Return r.GetFloat(i)
        End Function
        Public Overrides Function GetGuid(ByVal i As Integer) As Guid
            Return r.GetGuid(i)
        End Function
        Public Overrides Function GetInt16(ByVal i As Integer) As Short
            Return r.GetInt16(i)
        End Function
        Public Overrides Function GetInt32(ByVal i As Integer) As Integer
            Return r.GetInt32(i)
        End Function
        Public Overrides Function GetInt64(ByVal i As Integer) As Long
            Return r.GetInt64(i)
        End Function
        Public Overrides Function GetName(ByVal i As Integer) As String
            Return r.GetName(i)
        End Function
        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Return r.GetOrdinal(name)
        End Function
        Public Overrides Function GetString(ByVal i As Integer) As String
            Return r.GetString(i)
        End Function
        Public Overrides Function GetValue(ByVal i As Integer) As Object
            Return r.GetValue(i)
        End Function
        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Return r.GetValues(values)
        End Function
        Public Overrides Function IsDBNull(ByVal i As Integer) As Boolean
            Return r.IsDBNull(i)
        End Function
        Public Overrides Function NextResult() As Boolean
            Return r.NextResult()
        End Function
        Public Overrides Function Read() As Boolean
            Return r.Read()
        End Function
        Public Overrides Function GetSchemaTable() As DataTable
            Return r.GetSchemaTable()
        End Function
        Public Overrides Sub Close()
            r.Close()
        End Sub
    End Class

End Namespace
