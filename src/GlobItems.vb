''' <summary>
''' Holds program-wide flags recording which Oracle dictionary and dynamic performance views the
''' connected user can query, plus helpers that turn the database null sentinels into blank display
''' text. CheckViews sets the flags from probe queries run through Oracle.testQuery while a
''' connection is open. Other code can read the flags and call ViewMissingText to explain why some
''' data is absent. ViewMissingText reads ConnectedUser, so that field has to be set before the text
''' is built.
''' </summary>
Module GlobItems
    Public FetchesInVSQLAvailable As Boolean
    Public PredicatesAvailable As Boolean
    Public VSQL_PLAN_STATISTICS_ALLAvailable As Boolean
    Public DBA_TABLESAvailable As Boolean
    Public DBA_INDEXESAvailable As Boolean
    Public VSQL_PLANAvailable As Boolean
    Public VSQLAvailable As Boolean
    Public VSQLTEXTAvailable As Boolean
    Public CountRefreshClicked As Short = 0
    Public Function GText(ByVal value As Long) As String
        ' The integer null sentinel is shown as empty text, not as its numeric value.
        If value = DB_INTEGER_NULL Then
            Return ""
        End If
        Return value.ToString
    End Function
    Public Function GTextMicros(ByVal value As Long) As String
        If value = DB_INTEGER_NULL Then
            Return ""
        End If
        ' The comparisons are strict, so 2500000 gives "2.5 s", 1000000 gives "1000.0 ms", 4500
        ' gives "4.5 ms", and 1000 or less is the plain number with no unit.
        If value > 1000000 Then
            Return Format(value / 1000000, "0.0#") & " s"
        ElseIf value > 1000 Then
            Return Format(value / 1000, "0.0#") & " ms"
        Else
            Return value.ToString
        End If
    End Function
    Public Function GText(ByVal value As String) As String
        If value = DB_STRING_NULL Then
            Return ""
        End If
        Return value
    End Function
    Public ConnectedUser As String
    Public Function ViewMissingText(ByVal view As String, _
                                      ByVal what As String) As String
        Return "The " + what + " could not be retrieved " + _
                  "because the " + view + _
                  " dynamic performance view is not visible " + _
                  "from user " + ConnectedUser + "."
    End Function
    Public ListOfUsers As Hashtable
    Public Function CheckViews() As Boolean
        Dim sql As String
        If Oracle.isOpen Then
            ' Each probe uses "where 1=2", so no rows come back and testQuery's result only
            ' reports whether the statement could run against that view.
            sql = "select 1 from v$sql where 1=2"
            VSQLAvailable = Oracle.testQuery(sql)
            sql = "select 1 from v$sqltext where 1=2"
            VSQLTEXTAvailable = Oracle.testQuery(sql)
            sql = "select 1 from v$sql_plan where 1=2"
            VSQL_PLANAvailable = Oracle.testQuery(sql)
            ' These probes also name specific columns, so the flags are false when the view exists
            ' but lacks those columns.
            sql = "select fetches from v$sql where 1=2"
            FetchesInVSQLAvailable = Oracle.testQuery(sql)
            sql = "select search_columns,temp_space," + _
                  "cpu_cost,io_cost,access_predicates," + _
                  "filter_predicates from v$sql_plan where 1=2"
            PredicatesAvailable = Oracle.testQuery(sql)
            sql = "select 1 from v$sql_plan_statistics_all " + _
                  "where 1=2"
            VSQL_PLAN_STATISTICS_ALLAvailable = Oracle.testQuery(sql)
            sql = "select 1 from dba_tables where 1=2"
            DBA_TABLESAvailable = Oracle.testQuery(sql)
            sql = "select 1 from dba_indexes where 1=2"
            DBA_INDEXESAvailable = Oracle.testQuery(sql)
            ' Only the five core views decide the result; fetches, predicate columns and plan
            ' statistics only set their own flags. With no open connection it returns True and
            ' leaves every flag as it was.
            Return VSQLAvailable And VSQLTEXTAvailable And _
                VSQL_PLANAvailable And DBA_TABLESAvailable And _
                DBA_INDEXESAvailable
        Else
            Return True
        End If
    End Function
End Module
