' Stand-in for the DevComponents DotNetBar item containers: Bar, ItemPanel, ProgressSteps and MetroStatusBar
' are Windows Forms tool strips, and each BaseItem shows through a ToolStripItem.
Namespace DevComponents.DotNetBar
    Public Interface ICommandSource
        Property CommandParameter As Object
    End Interface

    Public Class CheckBoxChangeEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>The items of a bar, a panel or a button's drop-down, kept in step with the tool strip that shows them.</summary>
    Public Class ItemCollection
        Inherits Collection(Of BaseItem)
        Private ReadOnly Strip As Func(Of ToolStripItemCollection), InMenu As Boolean

        Friend Sub New(strip As Func(Of ToolStripItemCollection), Optional inMenu As Boolean = False)
            Me.Strip = strip
            Me.InMenu = inMenu
        End Sub

        Public Sub AddRange(items As BaseItem())
            For Each i In items
                Add(i)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BaseItem)
            MyBase.InsertItem(index, item)
            item.Owner = Me
            If InMenu Then item.ToMenu()
            Strip().Insert(index, item.Ts)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Strip().Remove(Me(index).Ts)
            MyBase.RemoveItem(index)
        End Sub

        Protected Overrides Sub ClearItems()
            For Each i In Me
                Strip().Remove(i.Ts)
            Next
            MyBase.ClearItems()
        End Sub
    End Class

    Public Class BaseItem
        Friend Ts As ToolStripItem, Owner As ItemCollection
        Public Event Click As EventHandler

        Protected Sub New(item As ToolStripItem)
            Ts = item
            Hook()
        End Sub

        Private Sub Hook()
            If TypeOf Ts Is ToolStripSplitButton Then
                AddHandler DirectCast(Ts, ToolStripSplitButton).ButtonClick, AddressOf Clicked
            Else
                AddHandler Ts.Click, AddressOf Clicked
            End If
        End Sub

        Protected Overridable Sub Clicked(sender As Object, e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub

        ''' <summary>Shows the item through another kind of ToolStripItem, in the same place.</summary>
        Friend Sub Swap(item As ToolStripItem)
            item.Name = Ts.Name : item.Text = Ts.Text : item.Image = Ts.Image : item.Enabled = Ts.Enabled
            item.Available = Ts.Available : item.ToolTipText = Ts.ToolTipText : item.DisplayStyle = Ts.DisplayStyle
            Dim strip = Ts.Owner
            If strip IsNot Nothing Then
                Dim i = strip.Items.IndexOf(Ts)
                strip.Items.Remove(Ts)
                strip.Items.Insert(i, item)
            End If
            Ts = item
            Hook()
        End Sub

        Friend Overridable Sub ToMenu()
        End Sub

        Public Property Name As String
            Get
                Return Ts.Name
            End Get
            Set(value As String)
                Ts.Name = value
            End Set
        End Property

        Public Property Text As String
            Get
                Return Ts.Text
            End Get
            Set(value As String)
                Ts.Text = value
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return Ts.Enabled
            End Get
            Set(value As Boolean)
                Ts.Enabled = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return Ts.Available
            End Get
            Set(value As Boolean)
                Ts.Available = value
            End Set
        End Property

        Public Property Tooltip As String
            Get
                Return Ts.ToolTipText
            End Get
            Set(value As String)
                Ts.ToolTipText = value
            End Set
        End Property

        Public Sub Refresh()
            Ts.Invalidate()
        End Sub

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    ''' <summary>A tool strip button; with SubItems it is a split button whose arrow opens them, and inside a
    ''' drop-down it is a menu item. It shows its image alone when it has one, as DotNetBar does.</summary>
    Public Class ButtonItem
        Inherits BaseItem
        Implements ICommandSource
        Private img As Image, fixedSize As Size
        Public ReadOnly SubItems As ItemCollection, Shortcuts As New List(Of eShortcut)
        ''' <summary>
        ''' BeginGroup, DisabledImage, GlobalName, ImageIndex and PopupAnimation are only kept and
        ''' never read, so no separator appears before an item whose BeginGroup is True, unlike
        ''' DotNetBar, which starts a new group with a separator line there.
        ''' </summary>
        Public BeginGroup As Boolean, DisabledImage As Image, GlobalName As String, ImageIndex As Integer, PopupAnimation As ePopupAnimation
        Public Property CommandParameter As Object Implements ICommandSource.CommandParameter

        Public Sub New()
            MyBase.New(New ToolStripButton)
            SubItems = New ItemCollection(Function() DropDown().DropDownItems, True)
        End Sub

        Public Sub New(name As String, text As String)
            Me.New()
            Me.Name = name
            Me.Text = text
        End Sub

        Public Property Image As Image
            Get
                Return img
            End Get
            Set(value As Image)
                img = value
                ShowImage()
            End Set
        End Property

        Public Property ImageFixedSize As Size
            Get
                Return fixedSize
            End Get
            Set(value As Size)
                fixedSize = value
                ShowImage()
            End Set
        End Property

        Private Sub ShowImage()
            Ts.Image = Fit(img, fixedSize)
            Ts.DisplayStyle = If(img Is Nothing, ToolStripItemDisplayStyle.Text,
                                 If(TypeOf Ts Is ToolStripMenuItem, ToolStripItemDisplayStyle.ImageAndText, ToolStripItemDisplayStyle.Image))
        End Sub

        Private Function DropDown() As ToolStripDropDownItem
            If TypeOf Ts Is ToolStripButton Then Swap(New ToolStripSplitButton)
            Return DirectCast(Ts, ToolStripDropDownItem)
        End Function

        Friend Overrides Sub ToMenu()
            If Not TypeOf Ts Is ToolStripMenuItem Then Swap(New ToolStripMenuItem)
            ShowImage()
        End Sub

        Public Sub ClosePopup()
            If TypeOf Ts Is ToolStripDropDownItem Then DirectCast(Ts, ToolStripDropDownItem).HideDropDown()
        End Sub
    End Class

    Public Class LabelItem
        Inherits BaseItem

        Public Sub New()
            MyBase.New(New ToolStripStatusLabel)
        End Sub

        ''' <summary>Takes the spare width of a status bar.</summary>
        Public Property Stretch As Boolean
            Get
                Return DirectCast(Ts, ToolStripStatusLabel).Spring
            End Get
            Set(value As Boolean)
                DirectCast(Ts, ToolStripStatusLabel).Spring = value
            End Set
        End Property
    End Class

    Public Class TextBoxItem
        Inherits BaseItem
        Public Event KeyPress As KeyPressEventHandler

        Public Sub New()
            MyBase.New(New WideTextBox)
            AddHandler DirectCast(Ts, ToolStripTextBox).TextBox.KeyPress, Sub(s, e) RaiseEvent KeyPress(Me, e)
        End Sub

        ''' <summary>Mono lays an empty ToolStripTextBox out with no width.</summary>
        Private Class WideTextBox
            Inherits ToolStripTextBox

            Public Overrides Function GetPreferredSize(constrainingSize As Size) As Size
                Return New Size(100, MyBase.GetPreferredSize(constrainingSize).Height)
            End Function
        End Class
    End Class

    ''' <summary>A drop-down list on a bar; FontCombo fills it with the installed font names.</summary>
    Public Class ComboBoxItem
        Inherits BaseItem
        Private ReadOnly Combo As ComboBox
        Public ReadOnly Items As ComboBox.ObjectCollection
        Public Event SelectedIndexChanged As EventHandler

        Public Sub New()
            MyBase.New(New ToolStripComboBox)
            Combo = DirectCast(Ts, ToolStripComboBox).ComboBox
            Combo.DropDownStyle = ComboBoxStyle.DropDownList
            Items = Combo.Items
            AddHandler Combo.SelectedIndexChanged, Sub(s, e) RaiseEvent SelectedIndexChanged(Me, e)
        End Sub

        Public Property SelectedIndex As Integer
            Get
                Return Combo.SelectedIndex
            End Get
            Set(value As Integer)
                Combo.SelectedIndex = value
            End Set
        End Property

        Public Property SelectedItem As Object
            Get
                Return Combo.SelectedItem
            End Get
            Set(value As Object)
                Combo.SelectedItem = value
            End Set
        End Property

        Public Property ComboWidth As Integer
            Get
                Return Ts.Width
            End Get
            Set(value As Integer)
                Ts.Width = value
            End Set
        End Property

        Public Property DropDownHeight As Integer
            Get
                Return Combo.DropDownHeight
            End Get
            Set(value As Integer)
                Combo.DropDownHeight = value
            End Set
        End Property

        Public Property DropDownWidth As Integer
            Get
                Return Combo.DropDownWidth
            End Get
            Set(value As Integer)
                Combo.DropDownWidth = value
            End Set
        End Property

        ''' <summary>Kept, not passed on: under Mono a drop-down list whose ItemHeight was set draws its rows blank.</summary>
        Public Property ItemHeight As Integer

        ''' <summary>
        ''' FontCombo is not stored: the getter is True for any list whose first item is a String,
        ''' and setting False removes nothing, unlike DotNetBar, where the property reads back
        ''' whatever was last set.
        ''' </summary>
        Public Property FontCombo As Boolean
            Get
                Return Items.Count > 0 AndAlso TypeOf Items(0) Is String
            End Get
            Set(value As Boolean)
                If value Then Items.AddRange(FontFamily.Families.Select(Function(f) CObj(f.Name)).ToArray())
            End Set
        End Property
    End Class

    ''' <summary>A check box on a bar; with CheckBoxStyle RadioButton the radio items of one bar exclude each other.</summary>
    Public Class CheckBoxItem
        Inherits BaseItem
        Private isChecked As Boolean, boxStyle As eCheckBoxStyle
        Public Event CheckedChanged As EventHandler(Of CheckBoxChangeEventArgs)

        Public Sub New()
            MyBase.New(New ToolStripButton With {.ImageScaling = ToolStripItemImageScaling.None,
                       .ImageAlign = ContentAlignment.MiddleLeft, .TextAlign = ContentAlignment.MiddleLeft})
            Ts.Image = Glyph(False, False)
        End Sub

        Public Property Checked As Boolean
            Get
                Return isChecked
            End Get
            Set(value As Boolean)
                If value = isChecked Then Return
                isChecked = value
                Ts.Image = Glyph(IsRadio, value)
                If value AndAlso IsRadio AndAlso Owner IsNot Nothing Then
                    For Each c In Owner.OfType(Of CheckBoxItem)()
                        If c IsNot Me AndAlso c.IsRadio Then c.Checked = False
                    Next
                End If
                RaiseEvent CheckedChanged(Me, New CheckBoxChangeEventArgs)
            End Set
        End Property

        Public Property CheckBoxStyle As eCheckBoxStyle
            Get
                Return boxStyle
            End Get
            Set(value As eCheckBoxStyle)
                boxStyle = value
                Ts.Image = Glyph(IsRadio, isChecked)
            End Set
        End Property

        Private ReadOnly Property IsRadio As Boolean
            Get
                Return boxStyle = eCheckBoxStyle.RadioButton
            End Get
        End Property

        Protected Overrides Sub Clicked(sender As Object, e As EventArgs)
            Checked = IsRadio OrElse Not Checked
            MyBase.Clicked(sender, e)
        End Sub
    End Class

    ''' <summary>Hosts a control on a bar or in a drop-down, at the item's own place.</summary>
    Public Class ControlContainerItem
        Inherits BaseItem
        Private ReadOnly Host As Panel

        Public Sub New()
            MyBase.New(New ToolStripControlHost(New Panel With {.Size = Size.Empty}) With {.AutoSize = False})
            Host = DirectCast(DirectCast(Ts, ToolStripControlHost).Control, Panel)
        End Sub

        Public Property Control As Control
            Get
                Return Host.Controls.Cast(Of Control)().FirstOrDefault()
            End Get
            Set(value As Control)
                Host.Controls.Clear()
                If value Is Nothing Then Return
                Host.Controls.Add(value)
                value.Location = Point.Empty
                Ts.Size = value.Size
                AddHandler value.LocationChanged, Sub(c, e) DirectCast(c, Control).Location = Point.Empty
                AddHandler value.SizeChanged, Sub(c, e) Ts.Size = DirectCast(c, Control).Size
            End Set
        End Property
    End Class

    ''' <summary>A step of ProgressSteps: Value 100 shows it ticked as done, 0 as not done.</summary>
    Public Class StepItem
        Inherits BaseItem
        Private done As Integer

        Public Sub New()
            MyBase.New(New ToolStripLabel With {.ImageScaling = ToolStripItemImageScaling.None})
            Value = 0
        End Sub

        Public Property Value As Integer
            Get
                Return done
            End Get
            Set(value As Integer)
                done = value
                Ts.Image = Glyph(False, value >= 100)
                Ts.ForeColor = If(value >= 100, Color.DarkGreen, SystemColors.GrayText)
            End Set
        End Property
    End Class

    Public Class Bar
        Inherits ToolStrip
        Implements ISupportInitialize
        Public Shadows ReadOnly Items As ItemCollection
        Public AntiAlias As Boolean, Style As eDotNetBarStyle

        Public Sub New()
            MyBase.New()
            Dim shown = MyBase.Items
            Items = New ItemCollection(Function() shown)
            GripStyle = ToolStripGripStyle.Hidden
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ProgressSteps
        Inherits Bar
    End Class

    ''' <summary>Shows its items one under the other, scrolling when they do not fit.</summary>
    Public Class ItemPanel
        Inherits Panel
        Private ReadOnly Strip As New ToolStrip With {.Dock = DockStyle.Top, .LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow,
            .GripStyle = ToolStripGripStyle.Hidden, .CanOverflow = False, .AutoSize = True, .RenderMode = ToolStripRenderMode.System}
        Public ReadOnly Items As ItemCollection, BackgroundStyle As New ElementStyle
        Public ContainerControlProcessDialogKey, DragDropSupport As Boolean, LicenseKey As String
        ''' <summary>
        ''' LayoutOrientation is only kept: the strip always stacks items one under the other,
        ''' unlike DotNetBar's ItemPanel, which lays them out side by side when LayoutOrientation is
        ''' Horizontal.
        ''' </summary>
        Public LayoutOrientation As eOrientation, ScrollBarAppearance As eScrollBarAppearance

        Public Sub New()
            Controls.Add(Strip)
            Items = New ItemCollection(Function() Strip.Items)
        End Sub

        Protected Overrides Sub OnBackColorChanged(e As EventArgs)
            Strip.BackColor = BackColor
            MyBase.OnBackColorChanged(e)
        End Sub
    End Class
End Namespace

Namespace DevComponents.DotNetBar.Metro
    Public Class MetroStatusBar
        Inherits StatusStrip
        Public Shadows ReadOnly Items As ItemCollection

        Public Sub New()
            Dim shown = MyBase.Items
            Items = New ItemCollection(Function() shown)
        End Sub
    End Class
End Namespace
