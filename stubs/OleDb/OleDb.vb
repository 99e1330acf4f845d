' Stand-in for System.Data.OleDb (OleDbConnection, OleDbCommand, OleDbDataAdapter, OleDbTransaction,
' OleDbParameter(Collection), OleDbEnumerator), whose Mono build throws "not implemented" and for
' which no OLE DB provider exists here. Compiled into both programs (a source type wins over
' System.Data's); only the members the programs call. Everything is handed on to Npgsql:
' the type-2 connection string "provider=OraOLEDB.Oracle;Data Source=host[:port]/database;
' User ID=...;Password=..." becomes an Npgsql one, and the positional ? marks become parameters.
' Inside a transaction each statement runs under a savepoint, so a failed statement undoes only
' itself and the transaction goes on, as on the engine the type-2 SQL was written for.
' A numeric value with more digits than a Decimal holds (PostgreSQL keeps every digit of a product
' or quotient) is read rounded to a Decimal, as the engines the programs were written for give it.
Imports Npgsql
Imports Npgsql.BackendMessages
Imports Npgsql.PostgresTypes
Imports Npgsql.TypeHandlers.NumericHandlers
Imports Npgsql.TypeHandling
Imports Npgsql.TypeMapping

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Private strChaine As String = ""
        Friend Npg As New NpgsqlConnection()
        Friend TransactionActive As OleDbTransaction

        Shared Sub New()
            NpgsqlConnection.GlobalTypeMapper.AddMapping(New NpgsqlTypeMappingBuilder With {
                .PgTypeName = "numeric", .NpgsqlDbType = NpgsqlTypes.NpgsqlDbType.Numeric,
                .DbTypes = {DbType.Decimal, DbType.VarNumeric}, .ClrTypes = {GetType(Decimal)},
                .InferredDbType = DbType.Decimal, .TypeHandlerFactory = New FabriqueNumericArrondi()}.Build())
        End Sub

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Property ConnectionString() As String
            Get
                Return strChaine
            End Get
            Set(ByVal value As String)
                strChaine = value
                Npg.ConnectionString = VersNpgsql(value)
            End Set
        End Property

        Public ReadOnly Property State() As ConnectionState
            Get
                Return Npg.State
            End Get
        End Property

        Public Sub Open()
            Npg.Open()
        End Sub

        Public Sub Close()
            TransactionActive = Nothing
            Npg.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            TransactionActive = Nothing
            Npg.Dispose()
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            TransactionActive = New OleDbTransaction(Me, Npg.BeginTransaction())
            Return TransactionActive
        End Function

        ' Data Source "host[:port]/database", User ID and Password; the other keys are OLE DB ones.
        Private Shared Function VersNpgsql(ByVal chaine As String) As String
            Dim oledb As New Common.DbConnectionStringBuilder()
            oledb.ConnectionString = chaine
            Dim pg As New NpgsqlConnectionStringBuilder()
            Dim source As String = ""
            If oledb.ContainsKey("Data Source") Then source = CStr(oledb("Data Source")).Trim()
            Dim i As Integer = source.IndexOf("/"c)
            If i >= 0 Then
                pg.Database = source.Substring(i + 1)
                source = source.Substring(0, i)
            End If
            i = source.LastIndexOf(":"c)
            If i >= 0 Then
                pg.Port = CInt(source.Substring(i + 1))
                source = source.Substring(0, i)
            End If
            pg.Host = If(source = "", "localhost", source)
            If oledb.ContainsKey("User ID") Then pg.Username = CStr(oledb("User ID"))
            If oledb.ContainsKey("Password") Then pg.Password = CStr(oledb("Password"))
            Return pg.ConnectionString
        End Function

        ' Runs one statement; inside a transaction a failure rolls back to the statement's savepoint.
        Friend Function Executer(Of T)(ByVal action As Func(Of T)) As T
            If TransactionActive Is Nothing Then Return action()
            Dim tx As NpgsqlTransaction = TransactionActive.Npg
            tx.Save("oledb_instruction")
            Try
                Dim resultat As T = action()
                tx.Release("oledb_instruction")
                Return resultat
            Catch
                tx.Rollback("oledb_instruction")
                Throw
            End Try
        End Function
    End Class

    Public Class OleDbTransaction
        Implements IDisposable

        Private cnx As OleDbConnection
        Friend Npg As NpgsqlTransaction

        Friend Sub New(ByVal connexion As OleDbConnection, ByVal transaction As NpgsqlTransaction)
            cnx = connexion
            Npg = transaction
        End Sub

        ' Nothing once the transaction is committed or rolled back.
        Public ReadOnly Property Connection() As OleDbConnection
            Get
                Return cnx
            End Get
        End Property

        Public Sub Commit()
            Npg.Commit()
            Terminer()
        End Sub

        Public Sub Rollback()
            Npg.Rollback()
            Terminer()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Npg.Dispose()
            Terminer()
        End Sub

        Private Sub Terminer()
            If cnx IsNot Nothing AndAlso cnx.TransactionActive Is Me Then cnx.TransactionActive = Nothing
            cnx = Nothing
        End Sub
    End Class

    Public Class OleDbParameter
        Public Property ParameterName() As String
        Public Property Value() As Object

        Public Sub New(ByVal nom As String, ByVal valeur As Object)
            ParameterName = nom
            Value = valeur
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Friend Liste As New List(Of OleDbParameter)

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Dim p As New OleDbParameter(parameterName, value)
            Liste.Add(p)
            Return p
        End Function
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public Property CommandText() As String
        Public Property Connection() As OleDbConnection
        ' Kept for the callers; the statement runs in the connection's open transaction, if any.
        Public Property Transaction() As OleDbTransaction
        Public ReadOnly Property Parameters() As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Dim cmd As NpgsqlCommand = VersNpgsql()
            Return Connection.Executer(Function() cmd.ExecuteNonQuery())
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        ' The positional ? marks outside quoted literals become @p1, @p2 ... in the order of Parameters.
        Friend Function VersNpgsql() As NpgsqlCommand
            Dim texte As New Text.StringBuilder()
            Dim dansChaine As Boolean = False
            Dim n As Integer = 0
            For Each c As Char In If(CommandText, "")
                If c = "'"c Then dansChaine = Not dansChaine
                If c = "?"c And Not dansChaine Then
                    n += 1
                    texte.Append("@p" & n)
                Else
                    texte.Append(c)
                End If
            Next
            Dim cmd As New NpgsqlCommand(texte.ToString(), Connection.Npg)
            For i As Integer = 0 To Parameters.Liste.Count - 1
                cmd.Parameters.AddWithValue("p" & (i + 1), If(Parameters.Liste(i).Value, DBNull.Value))
            Next
            Return cmd
        End Function
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable

        Public Property SelectCommand() As OleDbCommand

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        ' Opens and closes the connection itself when it is closed, like any data adapter.
        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Dim da As New NpgsqlDataAdapter(SelectCommand.VersNpgsql())
            Return SelectCommand.Connection.Executer(Function() da.Fill(dataSet))
        End Function

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Dim da As New NpgsqlDataAdapter(SelectCommand.VersNpgsql())
            Return SelectCommand.Connection.Executer(Function() da.Fill(dataSet, srcTable))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Friend Class FabriqueNumericArrondi
        Inherits NpgsqlTypeHandlerFactory(Of Decimal)

        Public Overrides Function Create(ByVal pgType As PostgresType, ByVal conn As NpgsqlConnection) As NpgsqlTypeHandler(Of Decimal)
            Return New NumericArrondi(pgType)
        End Function
    End Class

    ' Binary numeric: digit count, weight, sign, display scale, then digits in base 10000, the first
    ' one weighing 10000^weight. Digits past what a Decimal holds are dropped, and the display
    ' scale is kept as far as it fits.
    Friend Class NumericArrondi
        Inherits NumericHandler

        Public Sub New(ByVal pgType As PostgresType)
            MyBase.New(pgType)
        End Sub

        Public Overrides Function Read(ByVal buf As NpgsqlReadBuffer, ByVal len As Integer, Optional ByVal fieldDescription As FieldDescription = Nothing) As Decimal
            Dim nbChiffres As Integer = buf.ReadInt16()
            Dim poids As Integer = buf.ReadInt16()
            Dim signe As Integer = buf.ReadUInt16()
            Dim echelle As Integer = buf.ReadUInt16()
            If signe = &HC000 Then Throw New InvalidCastException("numeric NaN")
            Dim valeur As New Decimal(0, 0, 0, False, CByte(Math.Min(echelle, 28)))
            For i As Integer = 0 To nbChiffres - 1
                Dim chiffre As Integer = buf.ReadInt16()
                Dim e As Integer = poids - i
                If e >= 0 Then
                    valeur += chiffre * CDec(Math.Pow(10000, e))
                ElseIf e >= -7 Then
                    valeur += New Decimal(chiffre, 0, 0, False, CByte(-4 * e))
                End If
            Next
            valeur = Decimal.Round(valeur, Math.Min(echelle, 28))
            Return If(signe = &H4000, -valeur, valeur)
        End Function
    End Class

    ' The one provider there is: the type-2 provider name, served by PostgreSQL.
    Public Class OleDbEnumerator
        Public Function GetElements() As DataTable
            Dim t As New DataTable("SOURCES")
            t.Columns.Add("SOURCES_NAME", GetType(String))
            t.Columns.Add("SOURCES_DESCRIPTION", GetType(String))
            t.Rows.Add("OraOLEDB.Oracle", "PostgreSQL (Npgsql)")
            Return t
        End Function
    End Class

End Namespace
