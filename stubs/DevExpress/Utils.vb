' Stands in for DevExpress.Utils, DevExpress.Data and DevExpress.LookAndFeel: appearance and option holders,
' the enums the designers set, the criteria text of a grid filter and the skin's fill colours.
Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum WordWrap
        [Default]
        NoWrap
        Wrap
    End Enum

    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum

    Public Enum ToolTipAnchor
        [Default]
    End Enum

    Public Class KeyShortcut
        Public Sub New(key As Keys)
            Me.Key = key
        End Sub
        Public ReadOnly Property Key As Keys
    End Class

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public Property WordWrap As WordWrap
    End Class

    Public Class AppearanceObject
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Font As Font
        Public Property FontStyleDelta As FontStyle
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
    End Class

    Public Class SerializableAppearanceObject
        Inherits AppearanceObject
    End Class

    Public Class FormatInfo
        Public Property FormatString As String = ""
        Public Property FormatType As FormatType
    End Class

End Namespace

Namespace DevExpress.Utils.Behaviors

    Public Class BehaviorManager
        Inherits Component
        Implements ISupportInitialize
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.Utils.VisualEffects

    Public Class AdornerUIManager
        Inherits Component
        Implements ISupportInitialize
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public Property Owner As Control
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.Data

    Public Enum ColumnSortOrder
        None
        Ascending
        Descending
    End Enum

    Public Class RealTimeSource
        Inherits Component
        Public Property DisplayableProperties As String
        Public Property IgnoreItemEvents As Boolean
    End Class

End Namespace

Namespace DevExpress.Data.Filtering

    ''' <summary>A filter criteria; the texts the callers use ("[Field] = 'text'") are DataView.RowFilter texts too.</summary>
    Public Class CriteriaOperator
        Private ReadOnly _text As String

        Private Sub New(text As String)
            _text = text
        End Sub

        ''' <summary>
        ''' Parse only keeps the text, unchecked, and ToString gives it back as it was. DevExpress
        ''' parses the criteria into an operator tree and throws on malformed syntax.
        ''' </summary>
        Public Shared Function Parse(criteria As String) As CriteriaOperator
            Return New CriteriaOperator(criteria)
        End Function

        Public Overrides Function ToString() As String
            Return _text
        End Function
    End Class

End Namespace

Namespace DevExpress.LookAndFeel

    Public Class DXSkinColors
        Public Class FillColors
            ''' <summary>
            ''' These are fixed RGB values. In DevExpress, the skin's fill colours follow the active
            ''' skin.
            ''' </summary>
            Public Shared ReadOnly Property Danger As Color = Color.FromArgb(217, 83, 79)
            Public Shared ReadOnly Property Question As Color = Color.FromArgb(111, 66, 193)
            Public Shared ReadOnly Property Warning As Color = Color.FromArgb(240, 173, 78)
            Public Shared ReadOnly Property Success As Color = Color.FromArgb(92, 184, 92)
            Public Shared ReadOnly Property Primary As Color = Color.FromArgb(51, 122, 183)
        End Class
    End Class

End Namespace
