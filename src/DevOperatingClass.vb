' Provides shared helpers for check-box trees and for the look of several grid controls. For
' DevExpress TreeList, GetCheckNode collects checked leaves; SetCheckedChildNodes pushes a state
' down the tree and SetCheckedParentNodes recomputes each ancestor as Checked, Unchecked or
' Indeterminate. For the WinForms TreeView, which has only two check states, TreeViewAfterCheck
' cascades a user toggle down through UpdateChildNodes and then up through UpdateParentNode and
' SetNoneState. The partial state is stored as a blue ForeColor, which TreeViewDrawNode renders as
' a blue square and which SetTreeNodeCheckBoxState clears. The remaining routines apply a fixed
' appearance, and SetDataGridView also subscribes a Paint handler that draws a border.
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid

''' <summary>
''' Dev类库
''' </summary>
''' <remarks></remarks>
Public Class DevOperatingClass

#Region "TreeList控件相关操作函数"
    ''' <summary>
    ''' 获取所有选中节点
    ''' </summary>
    ''' <param name="node">待获取选中节点的起始节点</param>
    ''' <param name="listNode">选中节点列表</param>
    ''' <remarks></remarks>
    Public Shared Sub GetCheckNode(ByVal node As TreeListNode, ByRef listNode As List(Of TreeListNode))

        '若节点类型为不选中，则退出不进行遍历
        If (node.CheckState = CheckState.Unchecked) Then
            ' Returning here means an unchecked node's subtree is never visited, so it contributes
            ' nothing even if some of its descendants are checked.
            Return
        End If
        '若节点类型为选中，但不含有子节点，则添加至listNode
        If node.CheckState = CheckState.Checked AndAlso node.Nodes.Count = 0 Then
            ' Only leaves are collected. A checked node with children falls through to the loop,
            ' and its checked leaves are added instead. For example, a checked parent with leaves
            ' Checked, Checked and Unchecked adds two nodes.
            listNode.Add(node)
            Return
        End If
        '若该节点含有子节点且类型不为不选中，则遍历所有子节点，直到子节点为不含子节点的节点
        If node.Nodes.Count > 0 AndAlso node.CheckState <> CheckState.Unchecked Then

            ' Reached by Checked or Indeterminate nodes that have children. An Indeterminate leaf
            ' matches no branch and is skipped. Nodes are appended depth-first into the caller's
            ' list, which must already exist, because Add on Nothing throws.
            For Each child As TreeListNode In node.Nodes
                '调用自身，递归遍历子节点
                GetCheckNode(child, listNode)
            Next
        End If
    End Sub

    ''' <summary>
    ''' 设置子节点
    ''' </summary>
    ''' <param name="node">起始节点</param>
    ''' <param name="check">节点选中状态</param>
    ''' <remarks></remarks>
    Public Shared Sub SetCheckedChildNodes(ByVal node As TreeListNode, ByVal check As CheckState)
        '遍历该节点下所有子节点并按照传入的状态修改子节点的状态。
        For index As Integer = 0 To node.Nodes.Count - 1
            ' Each child is assigned before its own children are visited. A node with no children
            ' runs no iterations, which ends the recursion.
            node.Nodes(index).CheckState = check
            SetCheckedChildNodes(node.Nodes(index), check)
        Next

    End Sub

    ''' <summary>
    ''' 设置父节点
    ''' </summary>
    ''' <param name="node">起始节点</param>
    ''' <param name="check">节点选中状态</param>
    ''' <remarks></remarks>
    Public Shared Sub SetCheckedParentNodes(ByVal node As TreeListNode, ByVal check As CheckState)

        '检查父节点是否为空
        If node.ParentNode IsNot Nothing Then
            ' allMatch stays True only if every child of the parent, this node included, has
            ' exactly the check state.
            Dim allMatch As Boolean = True
            ' The scan compares every sibling, this node included, with the check argument rather
            ' than with this node's actual state. The caller must therefore set the node's own
            ' CheckState to check first, or the parent always becomes Indeterminate.
            For i As Integer = 0 To node.ParentNode.Nodes.Count - 1
                '若子节点中出现不同的选中状态，则设置为不确定；若全部相同，则设置为相应的状态。
                If (Not check.Equals(node.ParentNode.Nodes(i).CheckState)) Then
                    ' One differing sibling is enough to decide, so the scan stops here.
                    allMatch = False
                    Exit For
                End If
            Next

            If (Not allMatch) Then
                ' The recursion passes the same check upward. An Indeterminate parent therefore
                ' differs from check, and every ancestor above it also becomes Indeterminate.
                ' Example: siblings Checked, Checked and Unchecked with check = Checked give
                ' Indeterminate here and Indeterminate at every higher level.
                node.ParentNode.CheckState = CheckState.Indeterminate
            Else
                ' All siblings equal check. For example, three Checked children with check =
                ' Checked make the parent Checked.
                node.ParentNode.CheckState = check
            End If

            '调用自身，递归遍历到顶级父节点
            SetCheckedParentNodes(node.ParentNode, check)
        End If
    End Sub

    ''' <summary>
    ''' 设置所有节点选中状态
    ''' </summary>
    ''' <param name="treeList">treeList控件</param>
    ''' <param name="state">选中状态</param>
    ''' <remarks></remarks>
    Public Shared Sub SetTreeListCheckState(ByVal treeList As DevExpress.XtraTreeList.TreeList, ByVal state As CheckState)
        '遍历所有节点并更改节点的状态
        For Each node As TreeListNode In treeList.Nodes
            ' Root nodes are written only when their state differs, but their children are visited
            ' in every case on the next lines.
            If node.CheckState <> state Then
                node.CheckState = state
            End If

            If node.HasChildren Then
                ' Root nodes are handled by this loop and all lower levels by
                ' SetTreeNodeCheckState.
                SetTreeNodeCheckState(node, state)
            End If
        Next
    End Sub

    ''' <summary>
    ''' 设置treeList节点选中状态
    ''' </summary>
    ''' <param name="treeNode">treeList节点</param>
    ''' <param name="state">设置的选中状态</param>
    ''' <remarks></remarks>
    Public Shared Sub SetTreeNodeCheckState(ByVal treeNode As TreeListNode, ByVal state As CheckState)
        '遍历所有子节点，若当前节点的状态与设置的状态相同，则不更改；不同，则更改。
        For Each node As TreeListNode In treeNode.Nodes
            ' A child already in the target state is left alone, and its own subtree is not
            ' visited either. Only changed nodes are descended into.
            If node.CheckState <> state Then
                node.CheckState = state
                If node.HasChildren Then
                    SetTreeNodeCheckState(node, state)
                End If
            End If
        Next
    End Sub
#End Region

#Region "Treeview控件相关操作函数"

    ''' <summary>
    ''' 树节点选中状态事件的模拟操作函数
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub TreeViewAfterCheck(ByVal e As TreeViewEventArgs)
        ' Only mouse clicks and key presses cascade. The Checked assignments made below raise
        ' AfterCheck again with an Unknown Action, and this test keeps those from cascading a
        ' second time.
        If e.Action = TreeViewAction.ByMouse OrElse e.Action = TreeViewAction.ByKeyboard Then
            ' Black clears the blue partial marker on the toggled node.
            e.Node.ForeColor = Color.Black
            '更新子节点
            UpdateChildNodes(e.Node)
            '更新父节点
            UpdateParentNode(e.Node)
        End If
    End Sub

    ''' <summary>
    ''' 更新选择子girdNode的方法
    ''' </summary>
    ''' <param name="node"></param>
    ''' <remarks></remarks>
    Public Shared Sub UpdateChildNodes(ByVal node As TreeNode)
        '遍历所有子节点，将其状态更新为其父节点的状态
        For Each child As TreeNode In node.Nodes
            ' After the cascade, each descendant is fully checked or unchecked like the toggled
            ' node, so any blue partial marker is cleared before its Checked value is copied and
            ' the recursion goes one level deeper.
            child.ForeColor = Color.Black
            child.Checked = node.Checked
            UpdateChildNodes(child)
        Next
    End Sub

    ''' <summary>
    ''' 所有子节点全了则选择父节点
    ''' </summary>
    ''' <param name="node"></param>
    ''' <remarks></remarks>
    Public Shared Sub UpdateParentNode(ByVal node As TreeNode)
        ' Settles one ancestor per call, from the nearest upward, and stops at the root.
        Dim parentNode As TreeNode = node.Parent
        If Not parentNode Is Nothing Then
            ' 处理父节点的状态：选择、清除、颜色变蓝
            SetNoneState(parentNode)
            ' 如果父节点仍有父节点，重复这些步骤
            If parentNode.Parent IsNot Nothing Then
                ' The parent must be settled before its own parent is evaluated, because
                ' SetNoneState reads the children's Checked values and blue markers.
                UpdateParentNode(parentNode)
            End If
        End If
    End Sub

    ''' <summary>
    ''' 根据子节点选择状态决定父节点状态
    ''' </summary>
    ''' <param name="parent"></param>
    ''' <remarks></remarks>
    Public Shared Sub SetNoneState(ByVal parent As TreeNode)
        '判断父节点下所有子节点是否全部选中，若全部选中则设置父节点为选中状态；若全部不选中，则设置为不选中状态；否则颜色标记为蓝色。
        If IsAllCheck(parent) Then '//全选
            parent.Checked = True
            parent.ForeColor = Color.Black
        ElseIf IsAllUnCheck(parent) Then '//全不选
            parent.Checked = False
            parent.ForeColor = Color.Black
            ' Partial children are unchecked but blue, so a parent whose children are all
            ' unchecked keeps the blue mark if any of them is partial. Example: A has children B
            ' and C, B has B1 checked and B2 unchecked, and C is unchecked. B is then blue and
            ' unchecked, so A stays blue.
            For Each child As TreeNode In parent.Nodes
                ' 如果此父节点仍有蓝色的子节点，则保持父节点为蓝色
                If child.ForeColor = Color.Blue Then
                    parent.ForeColor = Color.Blue
                    Exit For
                End If
            Next
        Else '//有勾有清
            ' Mixed children, or checked children next to a blue partial child (whose Checked is
            ' False), leave the parent unchecked and marked partial with blue.
            parent.Checked = False
            parent.ForeColor = Color.Blue
        End If
    End Sub

    ''' <summary>
    ''' 所有子节点选中了返回true
    ''' </summary>
    ''' <param name="node"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function IsAllCheck(ByVal node As TreeNode) As Boolean
        '遍历所有子节点，只要子节点存在不选中的节点则返回False，否则返回True
        For Each child As TreeNode In node.Nodes
            If child.Checked = False Then
                Return False
            End If
        Next
        ' A node with no children returns True here and also from IsAllUnCheck, so SetNoneState's
        ' order of tests decides that case as all checked.
        Return True
    End Function

    ''' <summary>
    ''' 所有子节点全不选择返回true
    ''' </summary>
    ''' <param name="node"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function IsAllUnCheck(ByVal node As TreeNode) As Boolean
        '遍历所有子节点，只要子节点存在选中的节点则返回False，否则返回True
        For Each child As TreeNode In node.Nodes
            If child.Checked Then
                Return False
            End If
        Next
        ' This is reached with no checked child, and also when the node has no children at all.
        Return True
    End Function

    ''' <summary>
    ''' 相关绘制函数
    ''' </summary>
    ''' <param name="sender">事件的触发。</param>
    ''' <param name="e">包含事件的数据</param>
    ''' <remarks></remarks>
    Public Shared Sub TreeViewDrawNode(ByVal sender As Object, ByVal e As DrawTreeNodeEventArgs, ByVal treeView As Windows.Forms.TreeView)
        ' Draws nothing when the node's bounds start at or left of X = 0, which includes an empty
        ' bounds rectangle.
        If e.Bounds.Location.X <= 0 Then
            Return
        End If

        ' One brush serves both the marker and the text, so a blue node's text is also drawn in
        ' blue.
        Dim brush As Brush = Brushes.Black

        '将文本颜色为蓝色的行前面添加蓝色圆点
        If e.Node.ForeColor = Color.Blue Then
            Dim p As Point = e.Node.Bounds.Location
            ' The 9×9 square is placed 11 px left of the node's text bounds and 2 px down. For a
            ' node at (40, 20) it fills (29, 22) to (38, 31), ending 2 px before the text.
            p.Offset(-11, 2)
            Dim s As Size = New Size(9, 9)
            brush = Brushes.Blue
            Dim r As RectangleF = New RectangleF(p, s)
            e.Graphics.FillRectangle(brush, r)
        End If

        '绘制字符串
        e.Graphics.DrawString(e.Node.Text, treeView.Font, brush, e.Bounds.Left, e.Bounds.Top)

    End Sub

    ''' <summary>
    ''' 设置TreeView节点是否被选
    ''' </summary>
    ''' <param name="treeView">待设置的TreeView</param>
    ''' <param name="state">是否选中</param>
    ''' <remarks></remarks>
    Public Shared Sub SetTreeNodeCheckState(ByVal treeView As TreeView, ByVal state As Boolean)
        For Each node As TreeNode In treeView.Nodes
            ' Each root node is handled by SetTreeNodeCheckBoxState, which recurses through the
            ' whole subtree.
            SetTreeNodeCheckBoxState(node, state)
        Next
    End Sub

    ''' <summary>
    ''' 设置TreeView指定节点是否被选
    ''' </summary>
    ''' <param name="node">待设置的节点</param>
    ''' <param name="state">是否选中</param>
    ''' <remarks></remarks>
    Public Shared Sub SetTreeNodeCheckBoxState(ByVal node As TreeNode, ByVal state As Boolean)
        ' A uniform state leaves no partial nodes, so every visited node loses its blue marker,
        ' changed or not.
        node.ForeColor = Color.Black
        If node.Checked <> state Then
            node.Checked = state
        End If

        ' Unlike the TreeList version, this descends whether or not the node itself changed, so
        ' every descendant is reached.
        If node.Nodes.Count > 0 Then
            For Each child As TreeNode In node.Nodes
                SetTreeNodeCheckBoxState(child, state)
            Next
        End If
    End Sub

#End Region

#Region "GridView控件常用样式设置"

    ''' <summary>
    ''' 设置GridView的常用样式
    ''' </summary>
    ''' <param name="GridView1">待设置的GridView控件</param>
    ''' <remarks></remarks>
    Public Shared Sub SetGridViewAppearance(ByRef GridView1 As GridView)
        ' Turns on the highlight colour for the focused cell and selected rows, and shows row
        ' lines in a light grey. It also turns off column moving, filtering and sorting, allows
        ' selecting multiple cells, hides the group panel and row indicator, and fixes the row
        ' height at 22.
        GridView1.Appearance.FocusedCell.BackColor = System.Drawing.SystemColors.Highlight
        GridView1.Appearance.FocusedCell.Options.UseBackColor = True
        GridView1.Appearance.SelectedRow.BackColor = System.Drawing.SystemColors.Highlight
        GridView1.Appearance.SelectedRow.Options.UseBackColor = True
        ' The grey 206,206,206 used for lines here is the same one used by the DataGridView grid
        ' colour, its border pen and the VGridControl lines, so all the styled grids share one
        ' line colour.
        GridView1.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(206, 206, 206)
        GridView1.Appearance.HorzLine.Options.UseBackColor = True
        GridView1.Appearance.SelectedRow.BackColor = System.Drawing.SystemColors.Highlight
        GridView1.Appearance.SelectedRow.Options.UseBackColor = True
        GridView1.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(206, 206, 206)
        GridView1.Appearance.VertLine.Options.UseBackColor = True
        GridView1.OptionsCustomization.AllowColumnMoving = False
        GridView1.OptionsCustomization.AllowFilter = False
        GridView1.OptionsCustomization.AllowSort = False
        GridView1.OptionsFilter.AllowColumnMRUFilterList = False
        GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        GridView1.OptionsSelection.MultiSelect = True
        GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        GridView1.OptionsView.RowAutoHeight = True
        GridView1.OptionsView.ShowGroupPanel = False
        GridView1.OptionsView.ShowIndicator = False
        GridView1.RowHeight = 22

    End Sub

    ''' <summary>
    ''' 设置GridView的常用样式
    ''' </summary>
    ''' <param name="GridView1">待设置的GridView控件</param>
    ''' <remarks></remarks>
    Public Shared Sub SetBandedGridViewAppearance(ByRef GridView1 As BandedGridView)

        ' Applies the same settings as SetGridViewAppearance, one for one, to a banded view. A
        ' change to one routine has to be made to the other by hand.
        GridView1.Appearance.FocusedCell.BackColor = System.Drawing.SystemColors.Highlight
        GridView1.Appearance.FocusedCell.Options.UseBackColor = True
        GridView1.Appearance.SelectedRow.BackColor = System.Drawing.SystemColors.Highlight
        GridView1.Appearance.SelectedRow.Options.UseBackColor = True
        GridView1.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(206, 206, 206)
        GridView1.Appearance.HorzLine.Options.UseBackColor = True
        GridView1.Appearance.SelectedRow.BackColor = System.Drawing.SystemColors.Highlight
        GridView1.Appearance.SelectedRow.Options.UseBackColor = True
        GridView1.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(206, 206, 206)
        GridView1.Appearance.VertLine.Options.UseBackColor = True
        GridView1.OptionsCustomization.AllowColumnMoving = False
        GridView1.OptionsCustomization.AllowFilter = False
        GridView1.OptionsCustomization.AllowSort = False
        GridView1.OptionsFilter.AllowColumnMRUFilterList = False
        GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        GridView1.OptionsSelection.MultiSelect = True
        ' The multi-select mode value comes from the plain grid namespace, and the banded view
        ' takes it as well.
        GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        GridView1.OptionsView.RowAutoHeight = True
        GridView1.OptionsView.ShowGroupPanel = False
        GridView1.OptionsView.ShowIndicator = False
        GridView1.RowHeight = 22

    End Sub

#End Region

#Region "DataGridView控件常用样式设置"

    ''' <summary>
    ''' 设置GridView的常用样式
    ''' </summary>
    ''' <param name="GridView">待设置的DataGridView控件</param>
    ''' <remarks></remarks>
    Public Shared Sub SetDataGridView(ByRef GridView As DataGridView)
        ' Fresh style objects are created on every call, so each DataGridView gets its own header
        ' and cell styles.
        Dim DataGridViewCellStyle1 As New DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As New DataGridViewCellStyle

        '表头样式
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        ' The font size is 12 in pixels, not points, and the last argument is the GDI character
        ' set. The cell style below repeats the same font.
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        ' Header text wraps while cell text does not, so long header captions can grow the header
        ' height.
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]

        '内容样式
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]

        ' 22 is only the starting height. The AutoSize mode on the next line lets the grid resize
        ' the header to fit wrapped captions.
        GridView.ColumnHeadersHeight = 22
        GridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        GridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        GridView.DefaultCellStyle = DataGridViewCellStyle2
        GridView.GridColor = System.Drawing.Color.FromArgb(206, 206, 206)
        GridView.RowHeadersVisible = False
        ' The width is set while row headers are hidden, and it takes effect only if they are
        ' shown again.
        GridView.RowHeadersWidth = 22
        GridView.AllowUserToAddRows = False
        GridView.AllowUserToResizeRows = False
        GridView.BackgroundColor = System.Drawing.Color.White

        ' Each call adds another subscription, so calling this twice on one grid makes the border
        ' draw twice per paint.
        AddHandler GridView.Paint, AddressOf GridView_Paint

    End Sub

    Private Shared Sub GridView_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs)
        Dim p As New Pen(Color.FromArgb(206, 206, 206))
        ' DirectCast throws if the sender is not a DataGridView. The handler is only subscribed by
        ' SetDataGridView.
        Dim control As DataGridView = DirectCast(sender, DataGridView)
        ' Subtracting 1 keeps the right and bottom edges inside the control. On a 200×100 grid the
        ' outline covers pixels 0 to 199 and 0 to 99.
        e.Graphics.DrawRectangle(p, New Rectangle(0, 0, control.Width - 1, control.Height - 1))
        p.Dispose()
    End Sub

#End Region

#Region "VGridControl控件"

    ''' <summary>
    ''' 设置VGridControl控件的外观
    ''' </summary>
    ''' <param name="VGridControl1">VGridControl控件</param>
    ''' <remarks></remarks>
    Public Shared Sub SetVGridControlAppearance(ByRef VGridControl1 As DevExpress.XtraVerticalGrid.VGridControl)
        ' Fixes the row header width, uses light grey lines and band borders, gives categories a
        ' Gainsboro background and shows the focused row in the highlight colour.
        VGridControl1.OptionsBehavior.ResizeRowHeaders = False
        VGridControl1.Appearance.BandBorder.BackColor = System.Drawing.Color.FromArgb(206, 206, 206)
        VGridControl1.Appearance.BandBorder.Options.UseBackColor = True
        VGridControl1.Appearance.Category.BackColor = System.Drawing.Color.Gainsboro
        VGridControl1.Appearance.Category.Options.UseBackColor = True
        VGridControl1.Appearance.FocusedRow.BackColor = System.Drawing.SystemColors.Highlight
        VGridControl1.Appearance.FocusedRow.Options.UseBackColor = True
        VGridControl1.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(206, 206, 206)
        VGridControl1.Appearance.HorzLine.Options.UseBackColor = True
        VGridControl1.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(206, 206, 206)
        VGridControl1.Appearance.VertLine.Options.UseBackColor = True
        ' These flags switch on the PressedRow appearance without assigning any values here, so it
        ' uses whatever values that appearance already holds.
        VGridControl1.Appearance.PressedRow.Options.UseBackColor = True
        VGridControl1.Appearance.PressedRow.Options.UseBorderColor = True
        VGridControl1.Appearance.PressedRow.Options.UseFont = True
        VGridControl1.Appearance.PressedRow.Options.UseForeColor = True
        VGridControl1.Appearance.PressedRow.Options.UseImage = True
        VGridControl1.Appearance.PressedRow.Options.UseTextOptions = True
        VGridControl1.Appearance.RowHeaderPanel.BackColor = System.Drawing.Color.FromArgb(240, 240, 240)
        VGridControl1.Appearance.RowHeaderPanel.Options.UseBackColor = True
        ' The same highlight as FocusedRow is given to this appearance.
        VGridControl1.Appearance.HideSelectionRow.BackColor = System.Drawing.SystemColors.Highlight
        VGridControl1.Appearance.HideSelectionRow.Options.UseBackColor = True
    End Sub

#End Region

#Region "TreeList控件常用样式设置"

    ''' <summary>
    ''' 设置TreeList的常用样式
    ''' </summary>
    ''' <param name="TreeList1">待设置的TreeList控件</param>
    ''' <remarks></remarks>
    Public Shared Sub SetTreeListAppearance(ByRef TreeList1 As TreeList)
        ' Makes the tree read-only with check boxes, and hides column headers, the indicator and
        ' grid lines. This gives a plain check-box tree that suits the TreeList check-state
        ' helpers above.
        TreeList1.OptionsBehavior.Editable = False
        TreeList1.OptionsView.ShowCheckBoxes = True
        TreeList1.OptionsView.ShowColumns = False
        TreeList1.OptionsView.ShowHorzLines = False
        TreeList1.OptionsView.ShowIndicator = False
        TreeList1.OptionsView.ShowVertLines = False
        TreeList1.OptionsView.ShowHorzLines = False
    End Sub

#End Region

End Class
