' Stands in for DevExpress.XtraBars: a BarManager whose bars show as ToolStrips docked at the top of its Form,
' bar button items that raise ItemClick, and the PopupMenu holder.
Namespace DevExpress.XtraBars

    Public Enum BarItemVisibility
        Always = 0
        Never = 1
        OnlyInCustomizing = 2
        OnlyInRuntime = 3
    End Enum

    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
        Public ReadOnly Property Item As BarItem
    End Class

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    Public Class BarItem
        Inherits Component

        ''' <summary>
        ''' Each item is a single ToolStripButton, so adding it to a second bar moves it there. In
        ''' DevExpress, one item can have links on several bars at once.
        ''' </summary>
        Friend ReadOnly Button As New ToolStripButton
        Private _visibility As BarItemVisibility

        Public Sub New()
            AddHandler Button.Click, Sub(s, e) PerformClick()
        End Sub

        Public Property Name As String
        Public Property Id As Integer

        Public Property Caption As String
            Get
                Return Button.Text
            End Get
            Set(value As String)
                Button.Text = value
            End Set
        End Property

        Public Property Visibility As BarItemVisibility
            Get
                Return _visibility
            End Get
            Set(value As BarItemVisibility)
                _visibility = value
                Button.Visible = value = BarItemVisibility.Always OrElse value = BarItemVisibility.OnlyInRuntime
            End Set
        End Property

        Public Event ItemClick As ItemClickEventHandler

        Public Sub PerformClick()
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem
    End Class

    Public Class Bar
        Inherits Component

        Friend ReadOnly Strip As New ToolStrip With {.Dock = DockStyle.Top}

        Public Property BarName As String

        Public Sub AddItems(items As BarItem())
            For Each item In items
                Strip.Items.Add(item.Button)
            Next
        End Sub
    End Class

    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Private _form As Control

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property Bars As New List(Of Bar)
        Public ReadOnly Property Items As New List(Of BarItem)

        ''' <summary>The form whose top shows the bars.</summary>
        Public Property Form As Control
            Get
                Return _form
            End Get
            Set(value As Control)
                _form = value
                ShowBars()
            End Set
        End Property

        Private Sub ShowBars()
            If _form Is Nothing Then Return
            For Each b In Bars.Where(Function(x) x.Strip.Parent Is Nothing)
                _form.Controls.Add(b.Strip)
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ShowBars()
        End Sub
    End Class

    ''' <summary>
    ''' Here it only holds a name: it has no items and cannot be shown, unlike the DevExpress
    ''' PopupMenu, which shows its item links as a context menu.
    ''' </summary>
    Public Class PopupMenu
        Inherits Component
        Implements ISupportInitialize
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public Property Name As String
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
