' A stand-in for the DevExpress VGridControl: the appearance and options that DevClassLibrary's style sets.

Imports DevExpress.Utils

Namespace DevExpress.XtraVerticalGrid

    ''' <summary>
    ''' 垂直表格控件
    ''' </summary>
    Public Class VGridControl
        Public ReadOnly Property OptionsBehavior As New VGridOptionsBehavior
        Public ReadOnly Property Appearance As New VGridAppearanceCollection
    End Class

    Public Class VGridOptionsBehavior
        Public Property ResizeRowHeaders As Boolean = True
    End Class

    ''' <summary>
    ''' As in the grid stub, BackColor here does not switch on Options.UseBackColor the way
    ''' DevExpress does.
    ''' </summary>
    Public Class VGridAppearanceCollection
        Public ReadOnly Property BandBorder As New AppearanceObject
        Public ReadOnly Property Category As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property HorzLine As New AppearanceObject
        Public ReadOnly Property VertLine As New AppearanceObject
        Public ReadOnly Property PressedRow As New AppearanceObject
        Public ReadOnly Property RowHeaderPanel As New AppearanceObject
        Public ReadOnly Property HideSelectionRow As New AppearanceObject
    End Class

End Namespace
