Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraVerticalGrid

''' <summary>
''' 常用样式设置的测试（作业8-11）
''' </summary>
Public Class StyleTests

    ''' <summary>
    ''' This is the line and border colour that every style is expected to use.
    ''' </summary>
    Private Shared ReadOnly LineColor As Color = Color.FromArgb(206, 206, 206)

    ''' <summary>
    ''' It is shared by the GridView and BandedGridView tests so both setters are held to one set of
    ''' values; a BandedGridView can be passed because it derives from GridView.
    ''' </summary>
    Private Shared Sub AssertGridStyle(ByVal view As GridView)
        ' Each expected value differs from the stub's default (Color.Empty, False, True, RowSelect
        ' or -1), so every assertion can pass only if the setter assigned it.
        Assert.Equal(SystemColors.Highlight, view.Appearance.FocusedCell.BackColor)
        Assert.True(view.Appearance.SelectedRow.Options.UseBackColor)
        Assert.Equal(LineColor, view.Appearance.HorzLine.BackColor)
        Assert.Equal(LineColor, view.Appearance.VertLine.BackColor)
        Assert.False(view.OptionsCustomization.AllowSort)
        Assert.False(view.OptionsFilter.AllowColumnMRUFilterList)
        Assert.True(view.OptionsSelection.MultiSelect)
        Assert.Equal(GridMultiSelectMode.CellSelect, view.OptionsSelection.MultiSelectMode)
        Assert.False(view.OptionsView.ShowGroupPanel)
        ' The setter must give a fixed height of 22 in place of the stub's -1.
        Assert.Equal(22, view.RowHeight)
    End Sub

    <Fact>
    Public Sub SetGridViewAppearanceAppliesCommonStyle()
        Dim view As New GridView
        DevOperatingClass.SetGridViewAppearance(view)
        AssertGridStyle(view)
    End Sub

    <Fact>
    Public Sub SetBandedGridViewAppearanceAppliesCommonStyle()
        Dim view As New BandedGridView
        DevOperatingClass.SetBandedGridViewAppearance(view)
        AssertGridStyle(view)
    End Sub

    <Fact>
    Public Sub SetVGridControlAppearanceAppliesCommonStyle()
        Dim grid As New VGridControl
        DevOperatingClass.SetVGridControlAppearance(grid)

        ' The stub starts with True, so False shows the setter turned row header resizing off.
        Assert.False(grid.OptionsBehavior.ResizeRowHeaders)
        Assert.Equal(LineColor, grid.Appearance.BandBorder.BackColor)
        Assert.Equal(Color.Gainsboro, grid.Appearance.Category.BackColor)
        Assert.Equal(SystemColors.Highlight, grid.Appearance.HideSelectionRow.BackColor)
        Assert.True(grid.Appearance.PressedRow.Options.UseTextOptions)
    End Sub

    <Fact>
    Public Sub SetDataGridViewStylesAndOutlinesGrid()
        ' The size is fixed so the pixel coordinates below land on known edges of the control.
        Dim grid As New DataGridView With {.Size = New Size(200, 100)}
        DevOperatingClass.SetDataGridView(grid)

        Assert.False(grid.RowHeadersVisible)
        Assert.False(grid.AllowUserToAddRows)
        Assert.Equal(LineColor, grid.GridColor)
        Assert.Equal(DataGridViewContentAlignment.MiddleCenter, grid.ColumnHeadersDefaultCellStyle.Alignment)

        ' DrawToBitmap renders the control offscreen into a canvas the same size as the grid.
        Dim canvas As New Bitmap(200, 100)
        grid.DrawToBitmap(canvas, New Rectangle(0, 0, 200, 100))

        ' The top-left corner, the middle of the right edge, the middle of the bottom edge and the
        ' bottom-right corner must all be in LineColor, so the grid must be outlined in that
        ' colour.
        For Each p As Point In {New Point(0, 0), New Point(199, 50), New Point(100, 99), New Point(199, 99)}
            Assert.Equal(LineColor.ToArgb(), canvas.GetPixel(p.X, p.Y).ToArgb())
        Next
        ' Colours are compared by ToArgb because Color.White is a known colour and compares
        ' unequal to the unnamed colour that GetPixel returns even when the channels match.
        Assert.Equal(Color.White.ToArgb(), canvas.GetPixel(100, 50).ToArgb())
    End Sub

End Class
