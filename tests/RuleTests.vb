''' <summary>The rules that the cursor list and the plan tree rest on.</summary>
Public Class RuleTests

    <Fact>
    Public Sub FiguresShowBlankForMissingAndMicrosecondsInUnits()
        ' The value -1 and the text "(null)" mark missing figures and give a blank. In
        ' GTextMicros, 1000 stays a plain number, while 1500 µs becomes 1.5 ms and 2500000 µs
        ' becomes 2.5 s.
        Assert.Equal("", GlobItems.GText(-1L))
        Assert.Equal("", GlobItems.GText("(null)"))
        Assert.Equal("", GlobItems.GTextMicros(-1))
        Assert.Equal("1000", GlobItems.GTextMicros(1000))
        Assert.Equal("1.5 ms", GlobItems.GTextMicros(1500))
        Assert.Equal("2.5 s", GlobItems.GTextMicros(2500000))
    End Sub

    <Fact>
    Public Sub PlanChildrenFollowPositionAndNodeTextLeavesOutNulls()
        Dim parent As New PlanNode
        ' The number after the colon is the position. c and d share position 1 and keep the order
        ' in which they were added. Calling populateNodes twice still yields three nodes.
        For Each item As String In {"b:2", "c:1", "d:1"}
            Dim child As New PlanNode With {.Text = item}
            parent.addChild(CInt(item.Split(":"c)(1)), child)
        Next
        parent.populateNodes()
        parent.populateNodes()
        Assert.Equal({"c:1", "d:1", "b:2"}, From n As TreeNode In parent.Nodes Select n.Text)

        ' Complete leaves out Optimizer and Cardinality because they hold the null markers.
        Dim node As New PlanNode With {.Operation = "TABLE ACCESS", .Options = "FULL", .ObjectOwner = "QP", .ObjectName = "EMP",
                                       .Optimizer = Oracle.DB_STRING_NULL, .Cost = 3, .Cardinality = Oracle.DB_INTEGER_NULL}
        node.Complete()
        Assert.Equal("TABLE ACCESS FULL on QP.EMP Cost=3", node.Text)
    End Sub

    <Fact>
    Public Sub CursorRowDividesTotalsByExecutions()
        ' 7 / 2 = 3.5 shows as 4 and 5 / 2 = 2.5 shows as 2, so halves round to the even number.
        ' 3000000 µs / 2 shows as 1.5 s. Fetches of -1 is blank, and the raw properties keep their
        ' totals.
        Dim row As New CursorInfo With {.Executions = 2, .DiskReads = 7, .BufferGets = 5, .CpuTime = 3000000, .ElapsedTime = 3000, .Fetches = -1}
        Assert.Equal({"4", "2", "1.5 s", "1.5 ms", ""}, {row.lbDiskReadsExec.Text, row.lbBufferGetsExec.Text, row.lbCpuTimeExec.Text, row.lbElapsedTimeExec.Text, row.lbFetches.Text})
        Assert.Equal({-1L, 3000000L, 3000L}, {row.Fetches, row.CpuTime, row.ElapsedTime})

        ' With zero executions, the per-execution label keeps its earlier 4 while the total label
        ' shows the new 9.
        row.Executions = 0
        row.DiskReads = 9
        Assert.Equal({"9", "4"}, {row.lbDiskReads.Text, row.lbDiskReadsExec.Text})
    End Sub
End Class
