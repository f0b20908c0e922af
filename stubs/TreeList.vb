' A stand-in for the DevExpress TreeList: a tree of nodes that keep a check state, and its view options.
' Setting a node's CheckState only stores it; cascading is DevClassLibrary's job.

Namespace DevExpress.XtraTreeList

    ''' <summary>
    ''' 树列表控件
    ''' </summary>
    Public Class TreeList
        Public ReadOnly Property Nodes As New Nodes.TreeListNodes
        Public ReadOnly Property OptionsBehavior As New TreeListOptionsBehavior
        Public ReadOnly Property OptionsView As New TreeListOptionsView

        ''' <summary>
        ''' 添加节点
        ''' </summary>
        ''' <param name="nodeData">节点数据（不保存）</param>
        ''' <param name="parentNode">父节点，为Nothing时添加为顶级节点</param>
        ''' <returns>新节点</returns>
        Public Function AppendNode(ByVal nodeData As Object, ByVal parentNode As Nodes.TreeListNode) As Nodes.TreeListNode
            Dim node As New Nodes.TreeListNode(parentNode)
            If parentNode Is Nothing Then
                Me.Nodes.Add(node)
            Else
                parentNode.Nodes.Add(node)
            End If
            Return node
        End Function
    End Class

    Public Class TreeListOptionsBehavior
        Public Property Editable As Boolean = True
    End Class

    Public Class TreeListOptionsView
        Public Property ShowCheckBoxes As Boolean
        Public Property ShowColumns As Boolean = True
        Public Property ShowHorzLines As Boolean = True
        Public Property ShowIndicator As Boolean = True
        Public Property ShowVertLines As Boolean = True
    End Class

End Namespace

Namespace DevExpress.XtraTreeList.Nodes

    ''' <summary>
    ''' 树列表节点
    ''' </summary>
    Public Class TreeListNode
        Public Property CheckState As System.Windows.Forms.CheckState = System.Windows.Forms.CheckState.Unchecked
        Public ReadOnly Property Nodes As New TreeListNodes
        Public ReadOnly Property ParentNode As TreeListNode

        Friend Sub New(ByVal parentNode As TreeListNode)
            Me.ParentNode = parentNode
        End Sub

        Public ReadOnly Property HasChildren As Boolean
            Get
                Return Nodes.Count > 0
            End Get
        End Property
    End Class

    ''' <summary>
    ''' 节点集合
    ''' </summary>
    Public Class TreeListNodes
        Inherits System.Collections.ObjectModel.Collection(Of TreeListNode)
    End Class

End Namespace
