' Stands in for DevExpress.XtraEditors (SimpleButton, XtraForm, SplitContainerControl, DateEdit, ComboBoxEdit),
' its Repository items (the grid's cell editors) and its Controls (editor buttons and their event data).
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public Enum ShowNullValuePromptOptions
        NoPrompt = 0
    End Enum

    Public Class XtraForm
        Inherits Form
    End Class

    ''' <summary>A button that applies its Appearance (and AppearanceDisabled's fore colour when disabled).</summary>
    Public Class SimpleButton
        Inherits Button

        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceDisabled As New AppearanceObject

        ''' <summary>
        ''' Appearance is applied once, when the control is created, so later changes to it don't
        ''' show. DevExpress buttons repaint with appearance changes at any time.
        ''' </summary>
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            With Appearance
                If .Options.UseBackColor Then BackColor = .BackColor : FlatStyle = FlatStyle.Flat
                If .Options.UseForeColor Then ForeColor = .ForeColor
                If .Options.UseFont Then Font = New Font(If(.Font, Font), If(.Font, Font).Style Or .FontStyleDelta)
            End With
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Enabled OrElse Not AppearanceDisabled.Options.UseForeColor Then Return
            Using b As New SolidBrush(BackColor)
                e.Graphics.FillRectangle(b, Rectangle.Inflate(ClientRectangle, -2, -2))
            End Using
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, AppearanceDisabled.ForeColor,
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
        End Sub
    End Class

    Public Class SplitGroupPanel
        Inherits Panel
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Two panels with a splitter between: side by side when Horizontal, else Panel1 on top.</summary>
    Public Class SplitContainerControl
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly _splitter As New Splitter
        Private _horizontal As Boolean = True
        Private _position As Integer = 100

        Public Sub New()
            Panel2.Dock = DockStyle.Fill
            Controls.AddRange(New Control() {Panel2, _splitter, Panel1})
            Arrange()
        End Sub

        Public ReadOnly Property Panel1 As New SplitGroupPanel
        Public ReadOnly Property Panel2 As New SplitGroupPanel

        Public Property Horizontal As Boolean
            Get
                Return _horizontal
            End Get
            Set(value As Boolean)
                _horizontal = value
                Arrange()
            End Set
        End Property

        Public Property SplitterPosition As Integer
            Get
                Return _position
            End Get
            Set(value As Integer)
                _position = value
                Arrange()
            End Set
        End Property

        Private Sub Arrange()
            Panel1.Dock = If(_horizontal, DockStyle.Left, DockStyle.Top)
            _splitter.Dock = Panel1.Dock
            If _horizontal Then Panel1.Width = _position Else Panel1.Height = _position
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A date box whose EditValue is the date shown, or Nothing while it is empty.</summary>
    Public Class DateEdit
        Inherits DateTimePicker

        Private _empty As Boolean

        Public Sub New()
            SetEmpty(True)
        End Sub

        Private Sub SetEmpty(empty As Boolean)
            _empty = empty
            CustomFormat = " "
            Format = If(empty, DateTimePickerFormat.Custom, DateTimePickerFormat.Short)
        End Sub

        Public Property EditValue As Object
            Get
                Return If(_empty, Nothing, CObj(Value))
            End Get
            Set(v As Object)
                If v Is Nothing OrElse IsDBNull(v) Then
                    SetEmpty(True)
                Else
                    Value = CDate(v)
                    SetEmpty(False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Any value change marks the box as filled, and only EditValue can make it empty again.
        ''' The user cannot clear the date here, unlike the DevExpress DateEdit, where the user can
        ''' clear it to null.
        ''' </summary>
        Protected Overrides Sub OnValueChanged(e As EventArgs)
            SetEmpty(False)
            MyBase.OnValueChanged(e)
        End Sub
    End Class

    ''' <summary>An editable drop-down of Properties.Items; also the grid's in-place editor of a combo column.</summary>
    Public Class ComboBoxEdit
        Inherits ComboBox

        Private _value As Object

        Public Sub New()
            Me.New(New RepositoryItemComboBox)
        End Sub

        Friend Sub New(properties As RepositoryItemComboBox)
            Me.Properties = properties
            ' Owner holds one control, so items added to the repository item later reach only the
            ' last ComboBoxEdit made from it. In DevExpress, every editor of a repository item
            ' shares its Items.
            properties.Items.Owner = Me
            Items.AddRange(properties.Items.ToArray())
        End Sub

        Public ReadOnly Property Properties As RepositoryItemComboBox

        Public Property EditValue As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                SelectedIndex = Properties.Items.IndexOf(value)
                If SelectedIndex < 0 Then Text = Convert.ToString(value)
                _value = If(IsDBNull(value), Nothing, value)
            End Set
        End Property

        Public Shadows Property SelectedItem As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                EditValue = value
            End Set
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            If SelectedIndex >= 0 Then _value = MyBase.SelectedItem
            MyBase.OnSelectedIndexChanged(e)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            _value = If(Text = "", Nothing, Text)
            MyBase.OnTextChanged(e)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Glyph
        Combo
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    Public Enum EditValueChangedFiringMode
        [Default]
        Buffered
    End Enum

    Public Class EditorButtonImageOptions
        Public Property Image As Image
    End Class

    Public Class EditorButton
        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        ''' <summary>
        ''' Only the kind, caption and image options are kept. Width, enabled, visible, shortcut,
        ''' appearances and tips are ignored, whereas DevExpress applies them.
        ''' </summary>
        Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean,
                       isLeft As Boolean, imageOptions As EditorButtonImageOptions, shortcut As KeyShortcut,
                       appearance As AppearanceObject, appearanceHovered As AppearanceObject, appearancePressed As AppearanceObject,
                       appearanceDisabled As AppearanceObject, toolTip As String, tag As Object, superTip As Object,
                       toolTipAnchor As ToolTipAnchor)
            Me.Kind = kind
            Me.Caption = caption
            Me.ImageOptions = imageOptions
        End Sub

        Public Property Kind As ButtonPredefines
        Public Property Caption As String = ""
        Public Property ImageOptions As EditorButtonImageOptions
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub
        Public ReadOnly Property Button As EditorButton
    End Class

    ''' <summary>The items of a combo; the ComboBoxEdit showing them follows each Add and Clear.</summary>
    Public Class ComboBoxItemCollection
        Inherits Collection(Of Object)

        Friend Owner As ComboBox

        ''' <summary>
        ''' Only inserts are passed on to Owner. Clear, Remove and replacing an item leave the
        ''' drop-down's list as it was.
        ''' </summary>
        Protected Overrides Sub InsertItem(index As Integer, item As Object)
            MyBase.InsertItem(index, item)
            Owner?.Items.Insert(index, item)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>The settings of a cell editor, shared by the grid columns whose ColumnEdit it is.</summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String
        Public Property AutoHeight As Boolean = True
        Public Property [ReadOnly] As Boolean
        Public Property AllowNullInput As DefaultBoolean = DefaultBoolean.Default

        Public Event EditValueChanged As EventHandler

        Friend Sub RaiseEditValueChanged(sender As Object)
            RaiseEvent EditValueChanged(sender, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A cell drawn as a button (its caption, else the column's caption) that raises ButtonClick.</summary>
    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItem

        Public ReadOnly Property Buttons As New List(Of EditorButton)
        Public Property TextEditStyle As TextEditStyles

        Public Event ButtonClick(sender As Object, e As ButtonPressedEventArgs)

        Friend Sub RaiseButtonClick(e As ButtonPressedEventArgs)
            RaiseEvent ButtonClick(Me, e)
        End Sub
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit

        Public ReadOnly Property Items As New ComboBoxItemCollection
        Public Property EditValueChangedFiringMode As EditValueChangedFiringMode
        Public Property ShowNullValuePrompt As ShowNullValuePromptOptions
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItem
    End Class

End Namespace
