''' <summary>
''' Treeview控件相关操作函数的测试（作业5-7）
''' </summary>
Public Class TreeViewTests

    ''' <summary>
    ''' The fixed size sets the canvas size in Draw. The field initializers build root with children
    ''' a (a1, a2) and b before each test's constructor body runs.
    ''' </summary>
    Private ReadOnly treeView As New TreeView With {.CheckBoxes = True, .Size = New Size(200, 100)}
    Private ReadOnly root As TreeNode = treeView.Nodes.Add("root")
    Private ReadOnly a As TreeNode = root.Nodes.Add("a")
    Private ReadOnly b As TreeNode = root.Nodes.Add("b")
    Private ReadOnly a1 As TreeNode = a.Nodes.Add("a1")
    Private ReadOnly a2 As TreeNode = a.Nodes.Add("a2")

    Public Sub New()
        AddHandler treeView.AfterCheck, Sub(sender, e) DevOperatingClass.TreeViewAfterCheck(e)
    End Sub

    ''' <summary>
    ''' Flipping Checked and then calling the handler with a user action, mouse by default, stands
    ''' in for a click on the box.
    ''' </summary>
    Private Sub Click(ByVal node As TreeNode, Optional ByVal action As TreeViewAction = TreeViewAction.ByMouse)
        node.Checked = Not node.Checked
        DevOperatingClass.TreeViewAfterCheck(New TreeViewEventArgs(node, action))
    End Sub

    <Fact>
    Public Sub MouseOrKeyCheckCascadesAndMarksPartialParentsBlue()
        ' After this, a1 is Checked while a2 is not, so a is only partly checked.
        Click(a1)

        Assert.False(a.Checked)
        Assert.Equal(Color.Blue, a.ForeColor)
        ' root's children are all unchecked, but a is blue, so root stays blue
        Assert.False(root.Checked)
        Assert.Equal(Color.Blue, root.ForeColor)

        ' Checking a cascades to a1 and a2, so a is full and turns Black, while root has a checked
        ' and b unchecked and so turns Blue.
        Click(a)

        Assert.True(a2.Checked)
        Assert.Equal(Color.Black, a.ForeColor)
        Assert.Equal(Color.Blue, root.ForeColor)

        ' Every child of root is now checked, so root is checked and Black.
        Click(b)

        Assert.True(root.Checked)
        Assert.Equal(Color.Black, root.ForeColor)

        ' 空格键切换与鼠标点击相同
        Click(a, TreeViewAction.ByKeyboard)

        ' Unchecking a clears a1 and a2, so root is partly checked again.
        Assert.False(a1.Checked)
        Assert.Equal(Color.Blue, root.ForeColor)
    End Sub

    <Fact>
    Public Sub AfterCheckFromCodeChangesNothing()
        ' TreeViewAction.Unknown is what a change made in code reports, and the handler must
        ' neither cascade nor colour on it.
        a1.Checked = True
        DevOperatingClass.TreeViewAfterCheck(New TreeViewEventArgs(a1, TreeViewAction.Unknown))

        Assert.False(a2.Checked)
        Assert.False(a.Checked)
        Assert.NotEqual(Color.Blue, a.ForeColor)
    End Sub

    <Fact>
    Public Sub SetTreeNodeCheckStateChecksAndClearsEveryNode()
        ' Clicking a1 first turns a and root Blue, so the check-all below must also bring them
        ' back to Black.
        Click(a1)

        DevOperatingClass.SetTreeNodeCheckState(treeView, True)

        Assert.All({root, a, b, a1, a2}, Sub(n) Assert.True(n.Checked))
        Assert.All({root, a}, Sub(n) Assert.Equal(Color.Black, n.ForeColor))

        DevOperatingClass.SetTreeNodeCheckState(treeView, False)

        Assert.All({root, a, b, a1, a2}, Sub(n) Assert.False(n.Checked))
    End Sub

    ''' <summary>
    ''' 在给定边界处绘制节点，返回画布
    ''' </summary>
    Private Function Draw(ByVal node As TreeNode, ByVal bounds As Rectangle) As Bitmap
        ' The treeView is passed both as sender and as the control argument, as ExampleForm does.
        Dim canvas As New Bitmap(treeView.Width, treeView.Height)
        Using g As Graphics = Graphics.FromImage(canvas)
            ' TreeNodeStates.Default means not selected or focused, so the node is drawn in its
            ' plain colours.
            Dim e As New DrawTreeNodeEventArgs(g, node, bounds, TreeNodeStates.Default)
            DevOperatingClass.TreeViewDrawNode(treeView, e, treeView)
        End Using
        Return canvas
    End Function

    ''' <summary>
    ''' A new Bitmap starts fully transparent, so any pixel with alpha above zero was drawn by the
    ''' handler. The loops treat Right and Bottom as exclusive.
    ''' </summary>
    Private Shared Function Pixels(ByVal canvas As Bitmap, ByVal area As Rectangle) As List(Of Color)
        Dim found As New List(Of Color)
        For x As Integer = area.Left To area.Right - 1
            For y As Integer = area.Top To area.Bottom - 1
                If canvas.GetPixel(x, y).A > 0 Then found.Add(canvas.GetPixel(x, y))
            Next
        Next
        Return found
    End Function

    <Fact>
    Public Sub DrawNodeMarksBlueNodeWithSquareAndBlueText()
        ' 控件建立句柄后节点才有边界
        Dim handle = treeView.Handle
        ' Bounds is the text area of the node.
        Dim bounds As Rectangle = root.Bounds
        ' The expected marker is a 9 by 9 box starting 11 px left of the text and 2 px below its
        ' top, so it ends 2 px before the text.
        Dim square As New Rectangle(bounds.X - 11, bounds.Y + 2, 9, 9)

        Dim plain = Draw(root, bounds)
        ' For a node that is not Blue, nothing may be drawn left of the text, and the text must be
        ' grey or black (R = G = B).
        Assert.Empty(Pixels(plain, New Rectangle(0, 0, bounds.X, bounds.Bottom)))
        Assert.All(Pixels(plain, bounds), Sub(c) Assert.True(c.B = c.R AndAlso c.R = c.G))
        Assert.NotEmpty(Pixels(plain, bounds))

        root.ForeColor = Color.Blue
        Dim marked = Draw(root, bounds)

        ' A 9 by 9 box is 81 pixels, so the whole box must be filled, and filled in pure Blue.
        Assert.Equal(81, Pixels(marked, square).Count)
        Assert.All(Pixels(marked, square), Sub(c) Assert.Equal(Color.Blue.ToArgb(), c.ToArgb()))
        ' The 2 px gap between the box and the text must stay empty, while the text pixels must be
        ' bluish (B above R, with R = G).
        Assert.Empty(Pixels(marked, New Rectangle(square.Right, bounds.Y, bounds.X - square.Right, bounds.Height)))
        Assert.All(Pixels(marked, bounds), Sub(c) Assert.True(c.B > c.R AndAlso c.R = c.G))
    End Sub

    <Fact>
    Public Sub DrawNodeSkipsNodeNotRightOfZero()
        root.ForeColor = Color.Blue

        ' With bounds starting at x 0, the handler must draw nothing at all, neither the text nor
        ' the box that Blue would otherwise bring.
        Dim canvas = Draw(root, New Rectangle(0, 0, 60, 16))

        Assert.Empty(Pixels(canvas, New Rectangle(Point.Empty, canvas.Size)))
    End Sub

End Class
