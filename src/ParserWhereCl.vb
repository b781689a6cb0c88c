''' <summary>
''' A filter with its description and WHERE condition.
''' </summary>
Public Class WhePred
    ''' <summary>
    ''' Description is the text the list shows, and Clause holds the SQL condition text. The first
    ''' item stores "N/A" in Clause instead of a condition.
    ''' </summary>
    Public Description As String
    Public Clause As String
    ' -------------------------------------------------------------------------
    Public Overrides Function ToString() As String
        ' A ComboBox displays each item through ToString. The list therefore shows descriptions,
        ' while the selected object still carries its clause.
        Return Description
    End Function
    ' -------------------------------------------------------------------------
    Public Sub New(ByVal d As String, ByVal c As String)
        Description = d
        Clause = c
    End Sub
    ' -------------------------------------------------------------------------
    ' -------------------------------------------------------------------------
    Public Shared Sub LoadCombo(ByRef cbo As ComboBox)
        ' Items are appended without clearing the list, so a second call would add every entry
        ' again. This placeholder is always the first item LoadCombo adds.
        cbo.Items.Add(New WhePred("{nothing}", "N/A"))

        ' The placeholder is uppercase because the column is uppercased before matching.
        cbo.Items.Add(New WhePred("sql text contains <something>", _
                                  "upper(sql_text) like '%<SOMETHING>%'"))

        ' DECODE swaps a zero execution count for 1, which avoids a division by zero. For example,
        ' elapsed_time 25000000 over 2 executions gives 12500000, which passes the filter. With 0
        ' executions, the full 25000000 is compared instead.
        cbo.Items.Add(New WhePred("elapsed time per execution above 10s", _
          "elapsed_time/decode(executions,0,1,executions) > 10000000"))
        cbo.Items.Add(New WhePred("cpu time per execution above 10s", _
          "cpu_time/decode(executions,0,1,executions) > 10000000"))

        ' The totals compare the raw column, while the per-execution variants divide by the
        ' guarded count.
        cbo.Items.Add(New WhePred("total buffer gets above 100", _
          "buffer_gets > 100"))
        cbo.Items.Add(New WhePred("buffer gets per execution above 100", _
          "buffer_gets/decode(executions,0,1,executions) > 100"))

        cbo.Items.Add(New WhePred("total disk reads above 100", "disk_reads > 100"))
        cbo.Items.Add(New WhePred("disk reads per execution above 100", _
          "disk_reads/decode(executions,0,1,executions) > 100"))

        ' Here 1K is written as 1024.
        cbo.Items.Add(New WhePred("runtime memory above 1K", "runtime_mem > 1024"))

        cbo.Items.Add(New WhePred("total sort operations above 100", _
          "sorts > 100"))
        cbo.Items.Add(New WhePred("sort operations per execution above 10", _
          "sorts/decode(executions,0,1,executions) > 10"))

        ' A count above zero leaves out statements that were loaded but never run.
        cbo.Items.Add(New WhePred("executed at lease once", _
          "executions > 0"))
        cbo.Items.Add(New WhePred("executed more than 20 times", _
          "executions > 20"))

        ' The column is compared as text, and this format sorts in time order. Since 10s is
        ' written 10000000 above, times are in microseconds.
        cbo.Items.Add(New WhePred("parsed after 1 hour ago", _
          "first_load_time > TO_CHAR(SYSDATE-1/24,'YYYY-MM-DD/HH24:MI:SS')"))
        ' A time today is the bare date plus "/hh:mi:ss", so it sorts above the bare date.
        cbo.Items.Add(New WhePred("parsed today", _
          "first_load_time > TO_CHAR(SYSDATE,'YYYY-MM-DD')"))

        ' Add to the combo an item for each user.
        If ListOfUsers IsNot Nothing Then
            ' Each entry's Key is written unquoted into the condition, and its Value becomes the
            ' description. A key of 5 with value X yields "parsed by user X" and "parsing_user_id
            ' = 5". Items follow the dictionary's enumeration order.
            Dim e As DictionaryEntry
            Dim n As System.Collections.IDictionaryEnumerator = ListOfUsers.GetEnumerator
            While (n.MoveNext)
                e = n.Current
                ' Current comes back as Object and is converted to DictionaryEntry on assignment.
                cbo.Items.Add(New WhePred("parsed by user " & CStr(e.Value), "parsing_user_id = " & CStr(e.Key)))
            End While
        End If
    End Sub
End Class
' -------------------------------------------------------------------------
' -------------------------------------------------------------------------
' -------------------------------------------------------------------------
Public Class WheOrder
    ''' <summary>
    ''' WheOrder mirrors WhePred, but Clause holds a sort expression rather than a condition. No ASC
    ''' or DESC is included.
    ''' </summary>
    Public Description As String
    Public Clause As String
    ' -------------------------------------------------------------------------
    Public Overrides Function ToString() As String
        Return Description
    End Function
    ' -------------------------------------------------------------------------
    Public Sub New(ByVal d As String, ByVal c As String)
        Description = d
        Clause = c
    End Sub
    ' -------------------------------------------------------------------------
    Public Shared Sub LoadCombo(ByRef cbo As ComboBox)
        ' It uses the same "{nothing}"/"N/A" placeholder as the filter list.
        cbo.Items.Add(New WheOrder("{nothing}", "N/A"))

        ' Uppercasing makes the text sort without regard to case.
        cbo.Items.Add(New WheOrder("sql text", _
                                  "upper(sql_text)"))

        ' The per-execution orders use the same zero-execution guard as the filters.
        cbo.Items.Add(New WheOrder("elapsed time per execution", _
          "elapsed_time/decode(executions,0,1,executions)"))
        cbo.Items.Add(New WheOrder("cpu time per execution", _
          "cpu_time/decode(executions,0,1,executions)"))

        cbo.Items.Add(New WheOrder("total buffer gets", _
          "buffer_gets"))
        cbo.Items.Add(New WheOrder("buffer gets per execution", _
          "buffer_gets/decode(executions,0,1,executions)"))

        ' Totals sort on the plain column.
        cbo.Items.Add(New WheOrder("total disk reads", "disk_reads"))
        cbo.Items.Add(New WheOrder("disk reads per execution", _
          "disk_reads/decode(executions,0,1,executions)"))

        cbo.Items.Add(New WheOrder("runtime memory", "runtime_mem"))

        cbo.Items.Add(New WheOrder("total sort operations", _
          "sorts"))
        cbo.Items.Add(New WheOrder("sort operations per execution", _
          "sorts/decode(executions,0,1,executions)"))

        ' The raw count is used here, so zero-execution rows sort as 0 instead of being guarded.
        cbo.Items.Add(New WheOrder("number of executions", _
          "executions"))

        ' Since this column is text in the sortable format used by the filters, ordering by it
        ' follows time order.
        cbo.Items.Add(New WheOrder("date/time first parsed", _
          "first_load_time"))

    End Sub
End Class
