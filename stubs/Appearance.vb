' A stand-in for the DevExpress controls: the appearance settings that the styles of DevClassLibrary set.

Namespace DevExpress.Utils

    ''' <summary>
    ''' 外观设置：背景色及各项是否启用
    ''' </summary>
    Public Class AppearanceObject
        Public Property BackColor As Color = Color.Empty
        Public ReadOnly Property Options As New AppearanceOptions
    End Class

    ''' <summary>
    ''' 外观设置的启用选项
    ''' </summary>
    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseImage As Boolean
        Public Property UseTextOptions As Boolean
    End Class

End Namespace
