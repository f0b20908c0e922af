Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes

''' <summary>
''' TreeList控件相关操作函数的测试（作业1-4、12）
''' </summary>
Public Class TreeListTests

    ''' <summary>
    ''' xUnit makes a new instance for each fact, so each test starts with an empty TreeList.
    ''' </summary>
    Private ReadOnly treeList As New TreeList

    ''' <summary>
    ''' Passing Nothing adds a top-level node, and the state is stored without any cascading, so a
    ''' test can build any mix of states.
    ''' </summary>
    Private Function Add(ByVal parent As TreeListNode, ByVal state As CheckState) As TreeListNode
        Dim node As TreeListNode = treeList.AppendNode(Nothing, parent)
        node.CheckState = state
        Return node
    End Function

    <Fact>
    Public Sub GetCheckNodeAppendsCheckedLeavesBelowCheckedNodes()
        ' The tree is root (Indeterminate) with two children: an Unchecked node holding a Checked
        ' leaf, and checkedParent (Checked) holding deepLeaf (Checked).
        Dim root = Add(Nothing, CheckState.Indeterminate)
        Add(Add(root, CheckState.Unchecked), CheckState.Checked)
        Dim checkedParent = Add(root, CheckState.Checked)
        Dim deepLeaf = Add(checkedParent, CheckState.Checked)
        Dim earlier = Add(Nothing, CheckState.Checked)
        Dim list As New List(Of TreeListNode) From {earlier}

        DevOperatingClass.GetCheckNode(root, list)

        ' Only deepLeaf is expected: the checked leaf under the unchecked node and the checked
        ' node that has children are left out. It is appended after earlier, so the list is
        ' extended rather than cleared.
        Assert.Equal({earlier, deepLeaf}, list)
    End Sub

    <Fact>
    Public Sub SetCheckedChildNodesGivesWholeSubtreeTheState()
        ' The grandchild starts Indeterminate to show that the state given overwrites any state
        ' below.
        Dim root = Add(Nothing, CheckState.Unchecked)
        Dim child = Add(root, CheckState.Unchecked)
        Dim grandChild = Add(child, CheckState.Indeterminate)

        DevOperatingClass.SetCheckedChildNodes(root, CheckState.Checked)

        ' Only descendants change, so root keeps Unchecked.
        Assert.Equal(CheckState.Unchecked, root.CheckState)
        Assert.Equal(CheckState.Checked, child.CheckState)
        Assert.Equal(CheckState.Checked, grandChild.CheckState)
    End Sub

    <Fact>
    Public Sub SetCheckedParentNodesGivesAncestorsTheSharedState()
        ' Both children of parent are Checked, so after the call parent takes Checked, and then
        ' root follows because parent is its only child.
        Dim root = Add(Nothing, CheckState.Unchecked)
        Dim parent = Add(root, CheckState.Unchecked)
        Dim first = Add(parent, CheckState.Checked)
        Add(parent, CheckState.Checked)

        DevOperatingClass.SetCheckedParentNodes(first, CheckState.Checked)

        Assert.Equal(CheckState.Checked, parent.CheckState)
        Assert.Equal(CheckState.Checked, root.CheckState)
    End Sub

    <Fact>
    Public Sub SetCheckedParentNodesMarksEveryAncestorIndeterminateOnOneDifferingSibling()
        ' Parent's children end up Checked and Unchecked, while root's other child stays Checked.
        Dim root = Add(Nothing, CheckState.Checked)
        Dim parent = Add(root, CheckState.Checked)
        Add(root, CheckState.Checked)
        Dim first = Add(parent, CheckState.Checked)
        Add(parent, CheckState.Unchecked)

        DevOperatingClass.SetCheckedParentNodes(first, CheckState.Checked)

        Assert.Equal(CheckState.Indeterminate, parent.CheckState)
        ' Parent becomes Indeterminate because its children differ, and root then becomes
        ' Indeterminate because its children are Indeterminate and Checked.
        Assert.Equal(CheckState.Indeterminate, root.CheckState)
    End Sub

    <Fact>
    Public Sub SetTreeListCheckStateSetsEveryNode()
        ' The nodes span two top-level trees and three depths with mixed states; each must come
        ' out Checked, including the Indeterminate top-level node.
        Dim root = Add(Nothing, CheckState.Checked)
        Dim child = Add(root, CheckState.Unchecked)
        Dim grandChild = Add(child, CheckState.Unchecked)
        Dim other = Add(Nothing, CheckState.Indeterminate)

        DevOperatingClass.SetTreeListCheckState(treeList, CheckState.Checked)

        Assert.All({root, child, grandChild, other}, Sub(n) Assert.Equal(CheckState.Checked, n.CheckState))
    End Sub

    <Fact>
    Public Sub SetTreeNodeCheckStateSkipsSubtreeOfChildAlreadyInState()
        ' done already holds the target state, so its subtree is skipped and keptBelowDone stays
        ' Unchecked. changed and belowChanged differ, so both become Checked.
        Dim root = Add(Nothing, CheckState.Unchecked)
        Dim done = Add(root, CheckState.Checked)
        Dim keptBelowDone = Add(done, CheckState.Unchecked)
        Dim changed = Add(root, CheckState.Unchecked)
        Dim belowChanged = Add(changed, CheckState.Unchecked)

        DevOperatingClass.SetTreeNodeCheckState(root, CheckState.Checked)

        Assert.Equal(CheckState.Unchecked, root.CheckState)
        ' root itself is never changed by this call.
        Assert.Equal(CheckState.Unchecked, keptBelowDone.CheckState)
        Assert.Equal(CheckState.Checked, changed.CheckState)
        Assert.Equal(CheckState.Checked, belowChanged.CheckState)
    End Sub

    <Fact>
    Public Sub SetTreeListAppearanceShowsCheckBoxesOnly()
        ' A fresh TreeList has Editable True, ShowCheckBoxes False and the four Show options True,
        ' so every assertion below checks a changed value.
        DevOperatingClass.SetTreeListAppearance(treeList)

        Assert.False(treeList.OptionsBehavior.Editable)
        Assert.True(treeList.OptionsView.ShowCheckBoxes)
        ' The Or is False only when all four view options have been switched off.
        Assert.False(treeList.OptionsView.ShowColumns Or treeList.OptionsView.ShowHorzLines Or
                     treeList.OptionsView.ShowIndicator Or treeList.OptionsView.ShowVertLines)
    End Sub

End Class
