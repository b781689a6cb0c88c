' Represents one step of an Oracle execution plan as a tree node, with that step's plan columns
' and runtime statistics in public fields that callers fill in. Children are first collected with
' addChild in any order. populateNodes then inserts them into Nodes, sorted by plan position.
' Complete builds the node's label from the fields and treats the Oracle module's null sentinels
' as absent.
Imports System.Windows.Forms

Public Class PlanNode
  Inherits TreeNode


  Public Id As Integer
  Public ParentId As Integer
  Public Operation As String
  Public Options As String
  Public ObjectOwner As String
  Public ObjectName As String
  Public ObjectLastAnalyzed As String
  Public ObjectNumRows As Long
  Public Optimizer As String
  Public Position As Long
  Public Cost As Long
  Public Cardinality As Long
  Public Bytes As Long
  Public CpuCost As Long
  Public IoCost As Long
  Public SearchColumns As Integer
  Public TempSpace As Long
  Public AccessPredicates As String
  Public FilterPredicates As String

  Public OutputRows As Long
  Public CrBufferGets As Long
  Public DiskReads As Long
  Public ElapsedTime As Long
  Public LastExecution As String

  ''' <summary>
  ''' This staging list is Nothing before the first addChild and again after populateNodes.
  ''' </summary>
  Private children As SortedList

  ' ================================================================================
  ' Add the given node as a child of this one
  ' ================================================================================
  Public Sub addChild(ByVal pos As Integer, ByVal child As PlanNode)

    Dim s As Integer

    ' Scaling by 1000 leaves room for ties. For example, two children at position 2 get keys 2000
    ' and 2001, which keeps insertion order within a position as long as fewer than 1000 children
    ' share it.
    s = pos * 1000
    If children Is Nothing Then
      children = New SortedList
    End If
    Do While children.ContainsKey(s)
      s = s + 1
    Loop
    children.Add(s, child)

  End Sub

  ' ================================================================================
  ' Take the current list of child nodes and load them into the tree
  ' ================================================================================
  Public Sub populateNodes()

    Dim de As DictionaryEntry
    Dim child As PlanNode
    Dim en As IDictionaryEnumerator

    If Not children Is Nothing Then
      en = children.GetEnumerator()
      Do While en.MoveNext
        de = en.Current
        child = de.Value
        Me.Nodes.Add(child)
      Loop
      ' Dropping the list stops a second call from adding the same nodes twice, and later addChild
      ' calls start a new list.
      children = Nothing
    End If

  End Sub

  ' ================================================================================
  ' Complete the node text
  ' ================================================================================

  Public Sub Complete()

    Dim ntext As String

    ' Example: TABLE ACCESS, FULL, owner HR, object ORDERS and Cost 3, with a null Optimizer and
    ' Cardinality, give "TABLE ACCESS FULL on HR.ORDERS Cost=3". ObjectName appears only when
    ' there is a non-null owner.
    ntext = Operation
    If Options <> DB_STRING_NULL Then
      ntext = ntext & " " & Options
    End If
    If ObjectOwner <> DB_STRING_NULL Then
      ntext = ntext & " on " & ObjectOwner & "." & ObjectName
    End If
    If Optimizer <> DB_STRING_NULL Then
      ntext = ntext & " Optimizer=" & Optimizer
    End If
    If Cost <> DB_INTEGER_NULL Then
      ntext = ntext & " Cost=" & CStr(Cost)
    End If
    If Cardinality <> DB_INTEGER_NULL Then
      ntext = ntext & " Cardinality=" & CStr(Cardinality)
    End If
    Me.Text = ntext

  End Sub

End Class
