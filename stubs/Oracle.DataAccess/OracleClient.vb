' Stand-in for Oracle's client (Oracle.DataAccess.Client), which no registry here serves and which
' needs an Oracle server. It hands every statement on to MySqlConnector and the stand-in server
' (stubs/oracle-server.sh), behaving as the code's comments describe Oracle's client:
' - binding is by position: the n-th :NAME placeholder takes the n-th parameter added, whatever
'   either is called (a colon inside a quoted literal is no placeholder);
' - each parameter's Value is an array, and a statement with parameters runs once per element
'   0 to ArrayBindCount - 1; one with no parameters runs once;
' - a command runs inside the connection's open transaction, whether its Transaction is set or not.
' Only the members that the library and its callers use are here.
Namespace Oracle.DataAccess.Client

    Public Enum OracleDbType
        Int32
        Int64
        [Decimal]
        Varchar2
    End Enum

    Public Class OracleParameter
        ''' <summary>
        ''' Direction is never read here, so an Output or ReturnValue parameter gets no value back,
        ''' unlike in Oracle's client.
        ''' </summary>
        Public Property Direction As ParameterDirection = ParameterDirection.Input
        Public Property Value As Object

        ' The name and type play no part: binding is by position, and each element goes to the
        ' server with its own .NET type.
        Public Sub New(name As String, type As OracleDbType)
        End Sub
    End Class

    Public Class OracleConnection
        Private ReadOnly mConnection As New MySqlConnection
        Friend mOpenTransaction As OracleTransaction

        Public Property ConnectionString As String
            Get
                Return mConnection.ConnectionString
            End Get
            Set(value As String)
                mConnection.ConnectionString = value
            End Set
        End Property

        Public Sub Open()
            mConnection.Open()
        End Sub

        Public Sub Close()
            mConnection.Close()
            mOpenTransaction = Nothing
        End Sub

        Public Function BeginTransaction() As OracleTransaction
            mOpenTransaction = New OracleTransaction(Me, mConnection.BeginTransaction())
            Return mOpenTransaction
        End Function

        Friend Function NewCommand(sql As String) As MySqlCommand
            Return New MySqlCommand(sql, mConnection, mOpenTransaction?.mTransaction)
        End Function
    End Class

    Public Class OracleTransaction
        Private ReadOnly mConnection As OracleConnection
        Friend ReadOnly mTransaction As MySqlTransaction

        Friend Sub New(connection As OracleConnection, transaction As MySqlTransaction)
            mConnection = connection
            mTransaction = transaction
        End Sub

        Public Sub Commit()
            mTransaction.Commit()
            mConnection.mOpenTransaction = Nothing
        End Sub

        Public Sub Rollback()
            mTransaction.Rollback()
            mConnection.mOpenTransaction = Nothing
        End Sub
    End Class

    Public Class OracleCommand
        Public ReadOnly Property Parameters As New List(Of OracleParameter)
        ''' <summary>
        ''' CommandType is never read: the text always runs as plain SQL, whereas Oracle's client
        ''' calls a stored procedure when this is StoredProcedure.
        ''' </summary>
        Public Property CommandType As CommandType = CommandType.Text
        Public Property CommandText As String
        Public Property Connection As OracleConnection
        Public Property Transaction As OracleTransaction
        Public Property ArrayBindCount As Integer

        Public Function ExecuteNonQuery() As Integer
            Dim intRows As Integer = 0
            For i As Integer = 0 To RunCount() - 1
                Using cmd As MySqlCommand = BindElement(i)
                    intRows += cmd.ExecuteNonQuery()
                End Using
            Next
            Return intRows
        End Function

        ''' <summary>
        ''' Oracle's reader fetches rows from the server as Read is called; this one instead runs
        ''' every array element to completion and holds all the rows in memory before returning,
        ''' with the columns taken from the first run only.
        ''' </summary>
        Public Function ExecuteReader() As OracleDataReader
            Dim dtbRows As New DataTable
            For i As Integer = 0 To RunCount() - 1
                Using cmd As MySqlCommand = BindElement(i), rdr As MySqlDataReader = cmd.ExecuteReader()
                    If dtbRows.Columns.Count = 0 Then
                        For c As Integer = 0 To rdr.FieldCount - 1
                            dtbRows.Columns.Add(rdr.GetName(c), rdr.GetFieldType(c))
                        Next
                    End If
                    While rdr.Read()
                        Dim values(rdr.FieldCount - 1) As Object
                        rdr.GetValues(values)
                        dtbRows.Rows.Add(values)
                    End While
                End Using
            Next
            Return New OracleDataReader(dtbRows.CreateDataReader())
        End Function

        Private Function RunCount() As Integer
            ' With parameters and ArrayBindCount left at 0, this runs the statement zero times,
            ' and BindElement needs every Value to be an array. Oracle's client takes a count of 0
            ' as no array binding and runs once with the scalar values.
            Return If(Parameters.Count = 0, 1, ArrayBindCount)
        End Function

        ' The statement for array element i: each :NAME placeholder outside a quoted literal
        ' becomes ?, and the parameters go on in the order they were added.
        Private Function BindElement(i As Integer) As MySqlCommand
            Dim sql As New StringBuilder
            Dim quoted As Boolean = False
            Dim p As Integer = 0
            While p < CommandText.Length
                Dim ch As Char = CommandText(p)
                If ch = "'"c Then quoted = Not quoted
                If ch = ":"c AndAlso Not quoted AndAlso p + 1 < CommandText.Length AndAlso
                   (Char.IsLetter(CommandText(p + 1)) OrElse CommandText(p + 1) = "_"c) Then
                    sql.Append("?"c)
                    p += 1
                    While p < CommandText.Length AndAlso (Char.IsLetterOrDigit(CommandText(p)) OrElse CommandText(p) = "_"c)
                        p += 1
                    End While
                Else
                    sql.Append(ch)
                    p += 1
                End If
            End While
            ' With no Connection set, this fails with a NullReferenceException, where Oracle's
            ' client throws an InvalidOperationException.
            Dim cmd As MySqlCommand = Connection.NewCommand(sql.ToString())
            For Each para As OracleParameter In Parameters
                cmd.Parameters.Add(New MySqlParameter With {.Value = If(CType(para.Value, Array).GetValue(i), DBNull.Value)})
            Next
            Return cmd
        End Function
    End Class

    ' The rows that ExecuteReader read, handed on as the IDataReader that DataTable.Load takes.
    Public NotInheritable Class OracleDataReader
        Inherits DbDataReader
        Private ReadOnly mRows As DataTableReader

        Friend Sub New(rows As DataTableReader)
            mRows = rows
        End Sub

        Public Overrides Sub Close()
            mRows.Close()
        End Sub
        Public Overrides Function GetSchemaTable() As DataTable
            Return mRows.GetSchemaTable()
        End Function
        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return mRows.Depth
            End Get
        End Property
        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return mRows.FieldCount
            End Get
        End Property
        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return mRows.HasRows
            End Get
        End Property
        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return mRows.IsClosed
            End Get
        End Property
        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return mRows.RecordsAffected
            End Get
        End Property
        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return mRows(ordinal)
            End Get
        End Property
        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return mRows(name)
            End Get
        End Property
        Public Overrides Function Read() As Boolean
            Return mRows.Read()
        End Function
        Public Overrides Function NextResult() As Boolean
            Return mRows.NextResult()
        End Function
        Public Overrides Function GetName(ordinal As Integer) As String
            Return mRows.GetName(ordinal)
        End Function
        Public Overrides Function GetOrdinal(name As String) As Integer
            Return mRows.GetOrdinal(name)
        End Function
        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Return mRows.GetFieldType(ordinal)
        End Function
        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return mRows.GetDataTypeName(ordinal)
        End Function
        Public Overrides Function GetValue(ordinal As Integer) As Object
            Return mRows.GetValue(ordinal)
        End Function
        Public Overrides Function GetValues(values() As Object) As Integer
            Return mRows.GetValues(values)
        End Function
        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return mRows.IsDBNull(ordinal)
        End Function
        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            Return mRows.GetBoolean(ordinal)
        End Function
        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return mRows.GetByte(ordinal)
        End Function
        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer() As Byte, bufferOffset As Integer, length As Integer) As Long
            Return mRows.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function
        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return mRows.GetChar(ordinal)
        End Function
        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer() As Char, bufferOffset As Integer, length As Integer) As Long
            Return mRows.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function
        Public Overrides Function GetDateTime(ordinal As Integer) As Date
            Return mRows.GetDateTime(ordinal)
        End Function
        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return mRows.GetDecimal(ordinal)
        End Function
        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return mRows.GetDouble(ordinal)
        End Function
        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return mRows.GetFloat(ordinal)
        End Function
        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return mRows.GetGuid(ordinal)
        End Function
        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return mRows.GetInt16(ordinal)
        End Function
        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return mRows.GetInt32(ordinal)
        End Function
        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return mRows.GetInt64(ordinal)
        End Function
        Public Overrides Function GetString(ordinal As Integer) As String
            Return mRows.GetString(ordinal)
        End Function
        Public Overrides Function GetEnumerator() As IEnumerator
            Return mRows.GetEnumerator()
        End Function
    End Class

End Namespace
