' Stand-in for System.Data.OracleClient, written for Query Plan. Oracle's client library and an
' Oracle server can't be had here, so these classes hand every statement, as the program wrote it,
' to a local PostgreSQL (stubs/start-db.sh, stubs/OracleClient/schema.sql) through Npgsql. Only the
' members that the program calls are here.

Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports NpgsqlTypes

Public Enum OracleType
    VarChar
    Number
End Enum

Public NotInheritable Class OracleConnection
    Implements IDisposable

    Private pg As NpgsqlConnection

    Public Property ConnectionString As String

    ''' <summary>
    ''' Server holds Oracle's easy-connect form host[:port]/service; the service is the PostgreSQL
    ''' database. User names are folded to lower case, so that they are case-insensitive as in Oracle.
    ''' </summary>
    Public Sub Open()
        Dim given As New DbConnectionStringBuilder()
        given.ConnectionString = ConnectionString
        Dim server As String = CStr(given("Server"))
        Dim slash As Integer = server.IndexOf("/"c)
        Dim hostPort As String = If(slash < 0, server, server.Substring(0, slash))
        Dim colon As Integer = hostPort.IndexOf(":"c)

        Dim target As New NpgsqlConnectionStringBuilder()
        target.Host = If(colon < 0, hostPort, hostPort.Substring(0, colon))
        target.Port = If(colon < 0, 1521, CInt(hostPort.Substring(colon + 1)))
        If slash >= 0 Then target.Database = server.Substring(slash + 1)
        target.Username = CStr(given("User ID")).ToLowerInvariant()
        target.Password = CStr(given("PWD"))
        If given.ContainsKey("Pooling") Then target.Pooling = CBool(given("Pooling"))

        pg = New NpgsqlConnection(target.ConnectionString)
        pg.Open()
    End Sub

    Public Function CreateCommand() As OracleCommand
        Return New OracleCommand(pg.CreateCommand())
    End Function

    Public Sub Close()
        If pg IsNot Nothing Then pg.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If pg IsNot Nothing Then pg.Dispose()
        pg = Nothing
    End Sub
End Class

Public NotInheritable Class OracleCommand
    Implements IDisposable

    Private ReadOnly pg As NpgsqlCommand

    Friend Sub New(command As NpgsqlCommand)
        pg = command
    End Sub

    Public Property CommandText As String

    Public ReadOnly Property Parameters As New OracleParameterCollection()

    Public Function ExecuteReader(behavior As CommandBehavior) As OracleDataReader
        Return New OracleDataReader(Prepared().ExecuteReader(behavior))
    End Function

    ''' <summary>
    ''' The first column of the first row: a date as OracleDateTime, any other value as
    ''' OracleString, and Nothing when there is no row or the value is null.
    ''' </summary>
    Public Function ExecuteOracleScalar() As Object
        Dim value As Object = Prepared().ExecuteScalar()
        If value Is Nothing OrElse TypeOf value Is DBNull Then Return Nothing
        If TypeOf value Is DateTime Then Return New OracleDateTime(CDate(value))
        Return New OracleString(Convert.ToString(value, Globalization.CultureInfo.InvariantCulture))
    End Function

    ' PostgreSQL can't parse Oracle's bare SYSDATE, so that is the one word of the SQL rewritten.
    Private Function Prepared() As NpgsqlCommand
        pg.CommandText = Regex.Replace(CommandText, "\bSYSDATE\b", "LOCALTIMESTAMP(0)", RegexOptions.IgnoreCase)
        pg.Parameters.Clear()
        For Each p As OracleParameter In Parameters.Items
            pg.Parameters.Add(New NpgsqlParameter(p.ParameterName, If(p.OracleType = OracleType.Number, NpgsqlDbType.Numeric, NpgsqlDbType.Varchar)) With {.Value = p.Value})
        Next
        Return pg
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        pg.Dispose()
    End Sub
End Class

Public NotInheritable Class OracleParameterCollection
    Friend ReadOnly Items As New List(Of OracleParameter)

    Public Function Add(name As String, type As OracleType) As OracleParameter
        Dim p As New OracleParameter(name, type)
        Items.Add(p)
        Return p
    End Function

    Public Sub Clear()
        Items.Clear()
    End Sub
End Class

Public NotInheritable Class OracleParameter
    Friend ReadOnly ParameterName As String
    Friend ReadOnly OracleType As OracleType

    Friend Sub New(name As String, type As OracleType)
        ParameterName = name
        OracleType = type
    End Sub

    Public Property Value As Object
End Class

Public NotInheritable Class OracleDataReader
    Implements IDisposable

    Private ReadOnly pg As NpgsqlDataReader

    Friend Sub New(reader As NpgsqlDataReader)
        pg = reader
    End Sub

    Public Function Read() As Boolean
        Return pg.Read()
    End Function

    Public Function IsDBNull(i As Integer) As Boolean
        Return pg.IsDBNull(i)
    End Function

    ' Oracle's NUMBER columns are numeric in the stand-in's schema, so they are converted.
    Public Function GetInt32(i As Integer) As Integer
        Return Convert.ToInt32(pg.GetValue(i))
    End Function

    Public Function GetInt64(i As Integer) As Long
        Return Convert.ToInt64(pg.GetValue(i))
    End Function

    Public Function GetString(i As Integer) As String
        Return pg.GetString(i)
    End Function

    Public Sub Close()
        pg.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        pg.Dispose()
    End Sub
End Class

Public NotInheritable Class OracleString
    Private ReadOnly text As String

    Friend Sub New(value As String)
        text = value
    End Sub

    Public Overrides Function ToString() As String
        Return text
    End Function
End Class

Public NotInheritable Class OracleDateTime
    Friend Sub New(value As DateTime)
        Me.Value = value
    End Sub

    Public ReadOnly Property Value As DateTime
End Class
