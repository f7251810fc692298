' Stand-in for SQL Server Compact (System.Data.SqlServerCe), which cannot be had on this machine.
' It hands the work to SQLite through Mono.Data.Sqlite and keeps only the members LANVEVIK calls,
' with the behaviour its callers rely on: device paths below the working folder, Open failing on
' an open connection, the T-SQL forms the program uses, and "Constraint name" on a duplicate key.
Namespace System.Data.SqlServerCe

    Public Class SqlCeConnection
        Public Property ConnectionString As String
        Friend Sqlite As SqliteConnection

        Friend ReadOnly Property Abierta As Boolean
            Get
                Return Sqlite IsNot Nothing
            End Get
        End Property

        ''' <summary>
        ''' "Data Source" names a device path such as \Archivos de programa\Transito\x.sdf; it is
        ''' taken below the folder the program runs in. The file must exist, as on the device.
        ''' </summary>
        Public Sub Open()
            If Abierta Then Throw New InvalidOperationException("The connection is already Open.")
            Dim fuente As String = Regex.Match(ConnectionString, "Data Source\s*=\s*""?([^"";]+)", RegexOptions.IgnoreCase).Groups(1).Value.Trim
            Dim ruta As String = IO.Path.Combine(Environment.CurrentDirectory, fuente.Replace("\", "/").TrimStart("/"c))
            Dim conexion As New SqliteConnection("Data Source=" & ruta & ";Version=3;FailIfMissing=True")
            conexion.Open()
            Sqlite = conexion
        End Sub

        Public Sub Close()
            If Abierta Then Sqlite.Dispose()
            Sqlite = Nothing
        End Sub

        Public Function CreateCommand() As SqlCeCommand
            Return New SqlCeCommand With {.Connection = Me}
        End Function
    End Class

    Public Class SqlCeParameter
        Public ReadOnly ParameterName As String
        Friend ReadOnly Tipo As SqlDbType?
        Public Property Value As Object

        Public Sub New(ByVal parameterName As String, ByVal dbType As SqlDbType)
            Me.ParameterName = parameterName
            Tipo = dbType
        End Sub

        Friend Sub New(ByVal parameterName As String, ByVal value As Object)
            Me.ParameterName = parameterName
            Me.Value = value
        End Sub

        ''' <summary>The value converted to the parameter's type, as the engine would take it.</summary>
        Friend Function Convertido() As Object
            If Value Is Nothing OrElse IsDBNull(Value) Then Return DBNull.Value
            If Not Tipo.HasValue Then Return Value
            Select Case Tipo.Value
                Case SqlDbType.Int, SqlDbType.SmallInt, SqlDbType.TinyInt, SqlDbType.BigInt
                    Return Convert.ToInt64(Value)
                Case SqlDbType.Float, SqlDbType.Real, SqlDbType.Decimal, SqlDbType.Money
                    Return Convert.ToDouble(Value)
                Case SqlDbType.DateTime
                    Return Convert.ToDateTime(Value)
                Case Else
                    Return Convert.ToString(Value)
            End Select
        End Function
    End Class

    Public Class SqlCeParameterCollection
        Friend ReadOnly Lista As New List(Of SqlCeParameter)

        Public Function Add(ByVal value As SqlCeParameter) As SqlCeParameter
            Lista.Add(value)
            Return value
        End Function

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As SqlCeParameter
            Return Add(New SqlCeParameter(parameterName, value))
        End Function

        Public Sub Clear()
            Lista.Clear()
        End Sub

        Default Public ReadOnly Property Item(ByVal parameterName As String) As SqlCeParameter
            Get
                Dim encontrado = Lista.Find(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
                If encontrado Is Nothing Then Throw New ArgumentException("The parameter " & parameterName & " is not in this collection.")
                Return encontrado
            End Get
        End Property
    End Class

    Public Class SqlCeCommand
        Implements IDisposable

        Public Property Connection As SqlCeConnection
        Public Property CommandText As String
        Public ReadOnly Property Parameters As New SqlCeParameterCollection

        Public Sub Prepare()
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Return Ejecutar(Function(c) c.ExecuteNonQuery())
        End Function

        Public Function ExecuteScalar() As Object
            Return Ejecutar(Function(c) c.ExecuteScalar())
        End Function

        ''' <summary>
        ''' Runs the text as SQLite takes it: CONVERT(NVARCHAR, x, 103) becomes dd/mm/yyyy and a
        ''' DELETE without FROM gets one. A duplicate key fails as SQL Server Compact reports it.
        ''' </summary>
        Friend Function Ejecutar(Of T)(ByVal accion As Func(Of SqliteCommand, T)) As T
            If Connection Is Nothing OrElse Not Connection.Abierta Then Throw New InvalidOperationException("ExecuteReader requires an open and available Connection.")
            Dim texto As String = Regex.Replace(CommandText, "CONVERT\s*\(\s*NVARCHAR\s*,\s*([^,]+?)\s*,\s*103\s*\)", "strftime('%d/%m/%Y', $1)", RegexOptions.IgnoreCase)
            texto = Regex.Replace(texto, "^\s*DELETE\s+(?!FROM\b)", "DELETE FROM ", RegexOptions.IgnoreCase)
            Using comando As New SqliteCommand(texto, Connection.Sqlite)
                For Each p In Parameters.Lista
                    comando.Parameters.Add(New SqliteParameter(p.ParameterName, p.Convertido()))
                Next
                Try
                    Return accion(comando)
                Catch ex As SqliteException When ex.Message.Contains("UNIQUE constraint")
                    Throw New ConstraintException("A duplicate value cannot be inserted into a unique index. [ Constraint name = " & ex.Message & " ]", ex)
                End Try
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class SqlCeDataAdapter
        Public Property SelectCommand As SqlCeCommand

        ''' <summary>Fills the DataSet's "Table", opening and closing a closed connection itself.</summary>
        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Dim conexion = SelectCommand.Connection
            Dim cerrada As Boolean = Not conexion.Abierta
            If cerrada Then conexion.Open()
            Try
                Dim tabla As DataTable = If(dataSet.Tables.Contains("Table"), dataSet.Tables("Table"), dataSet.Tables.Add("Table"))
                Return SelectCommand.Ejecutar(
                    Function(c)
                        Using lector = c.ExecuteReader()
                            For i = tabla.Columns.Count To lector.FieldCount - 1
                                tabla.Columns.Add(lector.GetName(i) & If(tabla.Columns.Contains(lector.GetName(i)), i.ToString, ""), lector.GetFieldType(i))
                            Next
                            Dim filas As Integer = 0
                            While lector.Read()
                                Dim valores(lector.FieldCount - 1) As Object
                                lector.GetValues(valores)
                                tabla.Rows.Add(valores)
                                filas += 1
                            End While
                            Return filas
                        End Using
                    End Function)
            Finally
                If cerrada Then conexion.Close()
            End Try
        End Function
    End Class

End Namespace
