' Keeps one shared Oracle connection and one reused command object, and exposes module-level
' helpers that run SQL and read results. openConnection must succeed first because it sets
' flagConnected, and every query helper checks that flag before it creates the command from the
' open connection. Callers stage bind variables with addParameter and then call an execute helper,
' whose Finally block clears them. Errors are shown in message boxes or returned as fallback
' values, not thrown.
Imports System.Data
Imports System.Data.OracleClient


Module Oracle

  ''' <summary>
  ''' The CGet helpers return these sentinels for database nulls, so a stored -1 or the literal text
  ''' "(null)" reads the same as a null.
  ''' </summary>
  Public Const DB_INTEGER_NULL As Integer = -1
  Public Const DB_STRING_NULL As String = "(null)"

  ''' <summary>
  ''' oConnection lives from openConnection to closeConnection, and oCommand is created by the first
  ''' query and then reused.
  ''' </summary>
  Private oConnection As OracleConnection
  Private oCommand As OracleCommand
  Private flagConnected As Boolean

  ' ================================================================================
  ' Add parameter to oCommand
  ' ================================================================================
  Public Sub addParameter(ByVal name As String, ByVal type As OracleType, ByVal value As Object)

    Dim oParam As OracleParameter
    ' Requires that a query has already run since connecting, because oCommand is only created
    ' there. Parameters pile up on the shared command until executeQuery, testQuery or
    ' executeScalarQuery clears them.
    oParam = oCommand.Parameters.Add(name, type)
    oParam.Value = value

  End Sub


  ' ================================================================================
  ' Execute Read on supplied reader, handle errors
  ' ================================================================================
  Public Function CRead(ByRef r As OracleDataReader) As Boolean
    Try
      ' A read error is shown to the user and reported as False, so a loop such as While CRead(r)
      ' stops as if the rows had run out.
      CRead = r.Read
    Catch ex As Exception
      MessageBox.Show("Error executing query:" & Chr(13) & ex.Message, "Error")
      CRead = False
    End Try
  End Function

  ' ================================================================================
  ' Execute the given query
  ' ================================================================================
  Public Function executeQuery(ByRef qry As String) As OracleDataReader

    ' Nothing is assigned when not connected or when ExecuteReader throws, so the caller gets
    ' Nothing and must check for it.
    If flagConnected Then
      If oCommand Is Nothing Then
        oCommand = oConnection.CreateCommand
      End If

      oCommand.CommandText = qry

      Try
        executeQuery = oCommand.ExecuteReader(CommandBehavior.SingleResult)
      Catch ex As Exception
        MessageBox.Show("Error executing query:" & Chr(13) & ex.Message, "Error")
      Finally
        ' This runs on success and on failure, so staged parameters apply to this statement only.
        oCommand.Parameters.Clear()
      End Try

    Else
      MsgBox("Not connected.", , "Error")
    End If

  End Function

  ' ================================================================================
  ' Execute the given scalar query, check the result
  ' ================================================================================
  Public Function testQuery(ByRef qry As String) As Boolean

    testQuery = False
    If flagConnected Then
      If oCommand Is Nothing Then
        oCommand = oConnection.CreateCommand
      End If

      oCommand.CommandText = qry

      Try
        ' The scalar value is thrown away, because only whether the statement runs matters. Any
        ' exception gives False, and no message is shown.
        oCommand.ExecuteOracleScalar()
        testQuery = True
      Catch ex As Exception
        testQuery = False
      Finally
        oCommand.Parameters.Clear()
      End Try

    Else
      MsgBox("Not connected.", , "Error")
    End If

  End Function

  ' ================================================================================
  ' Execute the given scalar query, return the string value
  ' ================================================================================
  Public Function executeScalarQuery(ByRef qry As String) As String
    Dim oResult As OracleString

    If flagConnected Then
      If oCommand Is Nothing Then
        oCommand = oConnection.CreateCommand
      End If

      oCommand.CommandText = qry

      Try
        ' Any exception gives the "(UNKNOWN)" marker that getDbDesc tests for. When not connected,
        ' the result is Nothing instead.
        oResult = oCommand.ExecuteOracleScalar
        executeScalarQuery = oResult.ToString
      Catch ex As Exception
        executeScalarQuery = "(UNKNOWN)"
      Finally
        oCommand.Parameters.Clear()
      End Try

    Else
      MsgBox("Not connected.", , "Error")
    End If

  End Function

  ' ================================================================================
  ' Return the current date of the database server
  ' ================================================================================
  Public Function querySysdate() As DateTime
    Dim oResult As OracleDateTime

    If flagConnected Then
      If oCommand Is Nothing Then
        oCommand = oConnection.CreateCommand
      End If

      ' Parameters are not cleared here, so any staged by addParameter stay for the next helper
      ' call.
      oCommand.CommandText = "SELECT SYSDATE FROM DUAL"

      Try
        oResult = oCommand.ExecuteOracleScalar
        querySysdate = oResult.Value
      Catch ex As Exception
        ' Any failure returns this fixed date instead of raising an error. When not connected, the
        ' result is the default DateTime.
        querySysdate = New DateTime(1973, 4, 19)
      End Try

    Else
      MsgBox("Not connected.", , "Error")
    End If

  End Function

  ' ================================================================================
  ' let the user know if we got a connection
  ' ================================================================================
  Public Function isOpen() As Boolean

    isOpen = flagConnected

  End Function

  ' ================================================================================
  ' Return a good identifier for the current database
  ' ================================================================================
  Private Function getDbDesc() As String
    Dim dbName, dbVersion As String
    Dim qry As String

    qry = "select global_name from global_name"
    dbName = executeScalarQuery(qry)
    qry = "select version from v$instance"
    dbVersion = executeScalarQuery(qry)
    ' If the version lookup fails, only the name is returned. For example, name DB1 and version V
    ' give "DB1[V]", or just "DB1" if the version lookup failed.
    If dbVersion = "(UNKNOWN)" Then
      getDbDesc = dbName
    Else
      getDbDesc = dbName & "[" & dbVersion & "]"
    End If

  End Function

  ' ================================================================================
  ' open a connection to the database
  ' ================================================================================
  Public Sub openConnection(ByVal database As String, ByVal username As String, ByVal password As String, ByRef dbDesc As String)

    Dim createStr, errString As String
    Dim ex As Exception
    Dim recC As RecConn

    ' The flag is cleared first, so a failed attempt leaves the module disconnected.
    flagConnected = False
    If oConnection Is Nothing Then
      oConnection = New OracleConnection
    End If

    ' Pooling=false makes each Open start a new physical session, and Close ends that session
    ' instead of returning it to a pool.
    createStr = "Server=" & database & ";User ID=" & username & ";PWD=" & password & ";" & "Pooling=false;"
    oConnection.ConnectionString = createStr

    Try
      oConnection.Open()
      flagConnected = True
    Catch ex
      errString = ex.Message
    End Try

    If flagConnected Then
      ' Only successful credentials are added to RecConnList. dbDesc is only assigned on this
      ' branch, so after a failure the caller's variable keeps its old value.
      recC = New RecConn
      recC.username = username
      recC.password = password
      recC.database = database
      RecConnList.Add(recC)
      dbDesc = getDbDesc()
    Else
      MessageBox.Show("Failed to connect to Oracle:" & Chr(13) & errString, "Connection Error")
      ' The failed connection object is discarded so that the next openConnection builds a new
      ' one.
      oConnection.Dispose()
      oConnection = Nothing
    End If

  End Sub

  ' ================================================================================
  ' close the current database connection
  ' ================================================================================
  Public Sub closeConnection()

    ' Requires that a query has run since connecting, because oCommand is created lazily and
    ' disposed here without a check.
    oCommand.Dispose()
    oCommand = Nothing
    oConnection.Close()
    oConnection.Dispose()
    flagConnected = False
    oConnection = Nothing

  End Sub

  ' ================================================================================
  ' Return Integer from reader, handling nulls
  ' ================================================================================
  Public Function CGetInt32(ByVal reader As OracleDataReader, ByVal field As Integer) As Integer

    ' field is the zero-based column index, and a null comes back as DB_INTEGER_NULL instead of
    ' raising an exception.
    If reader.IsDBNull(field) Then
      CGetInt32 = DB_INTEGER_NULL
    Else
      CGetInt32 = reader.GetInt32(field)
    End If

  End Function

  ' ================================================================================
  ' Return Long from reader, handling nulls
  ' ================================================================================
  Public Function CGetInt64(ByVal reader As OracleDataReader, ByVal field As Integer) As Long

    If reader.IsDBNull(field) Then
      ' DB_INTEGER_NULL widens to the Long value -1 here.
      CGetInt64 = DB_INTEGER_NULL
    Else
      CGetInt64 = reader.GetInt64(field)
    End If

  End Function

  ' ================================================================================
  ' Return String from reader, handling nulls
  ' ================================================================================
  Public Function CGetString(ByVal reader As OracleDataReader, ByVal field As Integer) As String

    If reader.IsDBNull(field) Then
      CGetString = DB_STRING_NULL
    Else
      CGetString = reader.GetString(field)
    End If

  End Function

End Module
