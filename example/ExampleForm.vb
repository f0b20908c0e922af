''' <summary>
''' 示例窗体：三态勾选的TreeView及样式化的DataGridView
''' </summary>
Public Class ExampleForm
    Inherits Form

    ''' <summary>
    ''' OwnerDrawText makes the control raise DrawNode for each node's text, which is handed to
    ''' DevOperatingClass.TreeViewDrawNode, while CheckBoxes gives the boxes whose toggles reach
    ''' AfterCheck.
    ''' </summary>
    Private ReadOnly treeView As New TreeView With {.CheckBoxes = True, .DrawMode = TreeViewDrawMode.OwnerDrawText, .Dock = DockStyle.Left, .Width = 220}
    Private ReadOnly dataGridView As New DataGridView With {.Dock = DockStyle.Fill}

    Public Sub New()
        Text = "DevClassLibrary"
        ClientSize = New Size(560, 300)

        Dim fruit As TreeNode = treeView.Nodes.Add("Fruit")
        fruit.Nodes.Add("Apple")
        fruit.Nodes.Add("Pear").Nodes.Add("Nashi")
        treeView.Nodes.Add("Vegetable").Nodes.Add("Leek")
        treeView.ExpandAll()
        AddHandler treeView.AfterCheck, Sub(sender, e) DevOperatingClass.TreeViewAfterCheck(e)
        ' The sender and the third argument are the same treeView here.
        AddHandler treeView.DrawNode, Sub(sender, e) DevOperatingClass.TreeViewDrawNode(sender, e, treeView)

        Dim checkAll As New Button With {.Text = "Check all", .Dock = DockStyle.Bottom}
        Dim clearAll As New Button With {.Text = "Clear all", .Dock = DockStyle.Bottom}
        ' Both buttons go through one routine and differ only in the Boolean passed.
        AddHandler checkAll.Click, Sub() DevOperatingClass.SetTreeNodeCheckState(treeView, True)
        AddHandler clearAll.Click, Sub() DevOperatingClass.SetTreeNodeCheckState(treeView, False)

        dataGridView.Columns.Add("Name", "Name")
        dataGridView.Columns.Add("Count", "Count")
        dataGridView.Rows.Add("Apple", 3)
        dataGridView.Rows.Add("Leek", 5)
        DevOperatingClass.SetDataGridView(dataGridView)

        ' WinForms docks controls in reverse z-order, so the Fill grid, added first, is laid out
        ' last and takes only the space left by the tree and the two buttons.
        Controls.AddRange({dataGridView, treeView, checkAll, clearAll})
    End Sub

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment for its message loop and for clipboard and
    ''' drag-and-drop.
    ''' </summary>
    <STAThread>
    Public Shared Sub Main()
        Application.Run(New ExampleForm)
    End Sub

End Class
