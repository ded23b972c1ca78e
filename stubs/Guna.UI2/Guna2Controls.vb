' Stands in for Guna.UI2.WinForms (Guna2Button, Guna2TextBox, Guna2PictureBox): plain Windows Forms controls
' that apply FillColor, DefaultText and PasswordChar and only hold the other look-and-feel settings.
Namespace Guna.UI2.WinForms

    ''' <summary>The colours of one state of a control (hover, focus, checked, disabled).</summary>
    Public Class StateProperties
        Public Property Parent As Control
        Public Property BorderColor As Color
        Public Property FillColor As Color
        Public Property ForeColor As Color
        Public Property PlaceholderForeColor As Color
    End Class

    Public Class ShadowDecoration
        Public Property Parent As Control
        Public Property BorderRadius As Integer
        Public Property Enabled As Boolean
    End Class

    Public Class CustomImages
        Public Property Parent As Control
    End Class

    Public Class Guna2Button
        Inherits Button

        Public Property BorderRadius As Integer
        Public ReadOnly Property CheckedState As New StateProperties
        Public ReadOnly Property CustomImages As New CustomImages
        Public ReadOnly Property HoverState As New StateProperties
        Public ReadOnly Property ShadowDecoration As New ShadowDecoration

        ''' <summary>
        ''' FillColor only sets BackColor here. Guna2Button paints its own rounded fill, so
        ''' BorderRadius, HoverState, CheckedState and ShadowDecoration change nothing visible in
        ''' this stub.
        ''' </summary>
        Public Property FillColor As Color
            Get
                Return BackColor
            End Get
            Set(value As Color)
                BackColor = value
            End Set
        End Property
    End Class

    Public Class Guna2TextBox
        Inherits TextBox

        Public Property PlaceholderText As String
        Public ReadOnly Property DisabledState As New StateProperties
        Public ReadOnly Property FocusedState As New StateProperties
        Public ReadOnly Property HoverState As New StateProperties
        Public ReadOnly Property ShadowDecoration As New ShadowDecoration

        Public Property DefaultText As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
    End Class

    Public Class Guna2PictureBox
        Inherits PictureBox

        Public ReadOnly Property ShadowDecoration As New ShadowDecoration
    End Class
End Namespace
