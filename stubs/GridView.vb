' A stand-in for the DevExpress GridView and BandedGridView: the appearance and options that DevClassLibrary's styles set.

Imports DevExpress.Utils

Namespace DevExpress.XtraGrid.Views.Grid

    ''' <summary>
    ''' 表格视图
    ''' </summary>
    Public Class GridView
        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property OptionsFilter As New GridOptionsFilter
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public Property RowHeight As Integer = -1
    End Class

    ''' <summary>
    ''' Unlike DevExpress, where setting BackColor also switches on Options.UseBackColor, these stub
    ''' appearances keep the flag as it was, so a style must set it itself for the test to see it.
    ''' </summary>
    Public Class GridViewAppearances
        Public ReadOnly Property FocusedCell As New AppearanceObject
        Public ReadOnly Property SelectedRow As New AppearanceObject
        Public ReadOnly Property HorzLine As New AppearanceObject
        Public ReadOnly Property VertLine As New AppearanceObject
    End Class

    Public Class GridOptionsCustomization
        Public Property AllowColumnMoving As Boolean = True
        Public Property AllowFilter As Boolean = True
        Public Property AllowSort As Boolean = True
    End Class

    Public Class GridOptionsFilter
        Public Property AllowColumnMRUFilterList As Boolean = True
    End Class

    Public Class GridOptionsSelection
        Public Property EnableAppearanceFocusedCell As Boolean = True
        Public Property MultiSelect As Boolean
        Public Property MultiSelectMode As GridMultiSelectMode = GridMultiSelectMode.RowSelect
    End Class

    Public Enum GridMultiSelectMode
        RowSelect
        CellSelect
    End Enum

    Public Class GridOptionsView
        Public Property RowAutoHeight As Boolean
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowIndicator As Boolean = True
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.BandedGrid

    ''' <summary>
    ''' 带区表格视图
    ''' </summary>
    Public Class BandedGridView
        Inherits Grid.GridView
    End Class

End Namespace
