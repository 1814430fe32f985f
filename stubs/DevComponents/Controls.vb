' Stand-in for the DevComponents DotNetBar controls: each is the nearest Windows Forms control, and the
' look-only properties (ColorTable, Style, Shape, BackgroundStyle...) are kept and ignored.
Namespace DevComponents.DotNetBar
    Public Class ButtonX
        Inherits Button
        Private Shared ReadOnly Tips As New ToolTip
        Private img As Image, fixedSize As Size
        Public ColorTable As eButtonColor, Style As eDotNetBarStyle, Shape As RoundRectangleShapeDescriptor
        Public HoverImage As Image

        Public Sub New()
            TextImageRelation = TextImageRelation.ImageBeforeText
        End Sub

        Public Shadows Property Image As Image
            Get
                Return img
            End Get
            Set(value As Image)
                img = value
                ShowImage(img)
            End Set
        End Property

        Public Property ImageFixedSize As Size
            Get
                Return fixedSize
            End Get
            Set(value As Size)
                fixedSize = value
                ShowImage(img)
            End Set
        End Property

        Public Property Tooltip As String
            Get
                Return Tips.GetToolTip(Me)
            End Get
            Set(value As String)
                Tips.SetToolTip(Me, value)
            End Set
        End Property

        Private Sub ShowImage(i As Image)
            MyBase.Image = Fit(i, fixedSize)
        End Sub

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            If HoverImage IsNot Nothing Then ShowImage(HoverImage)
            MyBase.OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            ShowImage(img)
            MyBase.OnMouseLeave(e)
        End Sub
    End Class

    ''' <summary>A button that picks a colour from a colour dialog and shows it in SelectedColorImageRectangle.</summary>
    Public Class ColorPickerButton
        Inherits ButtonX
        Private picked As Color
        Public SelectedColorImageRectangle As Rectangle, SymbolColor, TextColor As Color

        Public Property SelectedColor As Color
            Get
                Return picked
            End Get
            Set(value As Color)
                picked = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            Using d As New ColorDialog With {.Color = picked}
                If d.ShowDialog(Me) = DialogResult.OK Then SelectedColor = d.Color
            End Using
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim r = SelectedColorImageRectangle
            r.Offset(4, (Height - 16) \ 2)
            Using b As New SolidBrush(picked)
                e.Graphics.FillRectangle(b, r)
            End Using
        End Sub
    End Class

    ''' <summary>A label whose text may carry DotNetBar markup: tags are dropped, &lt;b&gt; makes it bold.</summary>
    Public Class LabelX
        Inherits Label
        Public ReadOnly BackgroundStyle As New ElementStyle
        Public TextAlignment As StringAlignment, WordWrap As Boolean

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim t = If(Text, ""), flags = TextFormatFlags.VerticalCenter
            If WordWrap Then flags = flags Or TextFormatFlags.WordBreak
            If TextAlignment = StringAlignment.Center Then flags = flags Or TextFormatFlags.HorizontalCenter
            If TextAlignment = StringAlignment.Far Then flags = flags Or TextFormatFlags.Right
            ' A <b> tag anywhere in the text turns the whole label bold, while DotNetBar markup
            ' bolds only the text between <b> and </b>; BackgroundStyle and other markup
            ' formatting are not drawn here.
            Using f As New Font(Font, If(t.ToLower.Contains("<b>"), FontStyle.Bold, Font.Style))
                TextRenderer.DrawText(e.Graphics, Plain(t), f, ClientRectangle, If(Enabled, ForeColor, SystemColors.GrayText), flags)
            End Using
        End Sub
    End Class

    ''' <summary>A panel that shows its Text in the middle.</summary>
    Public Class PanelEx
        Inherits Panel
        Public ReadOnly Style As New ElementStyle
        Public CanvasColor, DisabledBackColor As Color, ColorSchemeStyle As eDotNetBarStyle

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Decorate(e.Graphics)
        End Sub

        Protected Overridable Sub Decorate(g As Graphics)
            TextRenderer.DrawText(g, Plain(Text), Font, ClientRectangle, ForeColor,
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
            If Style.Border <> eBorderType.None Then ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
        End Sub
    End Class
End Namespace

Namespace DevComponents.DotNetBar.Controls
    Public Enum eLineEndType : None : Arrow : End Enum

    Public Class DataGridViewX
        Inherits DataGridView
    End Class

    ''' <summary>
    ''' No reflection is drawn, unlike DotNetBar's ReflectionLabel, which paints a mirrored copy of
    ''' its text below it.
    ''' </summary>
    Public Class ReflectionLabel
        Inherits LabelX
    End Class

    ''' <summary>
    ''' No reflection is drawn, unlike DotNetBar's ReflectionImage, which paints a mirrored copy of
    ''' the picture below it.
    ''' </summary>
    Public Class ReflectionImage
        Inherits PictureBox
        Public ReadOnly BackgroundStyle As New ElementStyle

        Public Sub New()
            SizeMode = PictureBoxSizeMode.Zoom
        End Sub
    End Class

    ''' <summary>A horizontal line across the middle of the control.</summary>
    Public Class Line
        Inherits Control
        ''' <summary>
        ''' EndLineCap is kept but never read, so no arrow head is drawn at the end of the line as
        ''' DotNetBar's Line can draw.
        ''' </summary>
        Public Thickness As Integer = 1, EndLineCap As eLineEndType

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Using p As New Pen(ForeColor, Thickness)
                e.Graphics.DrawLine(p, 0, Height \ 2, Width, Height \ 2)
            End Using
        End Sub
    End Class

    ''' <summary>A text box with up to two small buttons at its right end.</summary>
    Public Class TextBoxX
        Inherits TextBox
        Public ReadOnly Border As New ElementStyle, ButtonCustom, ButtonCustom2 As InputButtonSettings
        ''' <summary>
        ''' WatermarkText is stored but never painted, while DotNetBar's TextBoxX shows it while the
        ''' box is empty.
        ''' </summary>
        Public DisabledBackColor As Color, PreventEnterBeep As Boolean, WatermarkText As String, WatermarkBehavior As eWatermarkBehavior
        Public Event ButtonCustomClick As EventHandler
        Public Event ButtonCustom2Click As EventHandler

        Public Sub New()
            ButtonCustom = New InputButtonSettings(Me)
            ButtonCustom2 = New InputButtonSettings(Me)
            AddHandler ButtonCustom.B.Click, Sub() RaiseEvent ButtonCustomClick(Me, EventArgs.Empty)
            AddHandler ButtonCustom2.B.Click, Sub() RaiseEvent ButtonCustom2Click(Me, EventArgs.Empty)
        End Sub

        ''' <summary>A menu strip set by the program replaces Mono's own text box menu, which would open instead.</summary>
        Protected Overrides Sub OnContextMenuStripChanged(e As EventArgs)
            If ContextMenuStrip IsNot Nothing Then ContextMenu = Nothing
            MyBase.OnContextMenuStripChanged(e)
        End Sub
    End Class

    ''' <summary>A check box; with CheckBoxStyle RadioButton it is a radio button among its sibling CheckBoxX radios.</summary>
    Public Class CheckBoxX
        Inherits CheckBox
        Private boxStyle As eCheckBoxStyle
        Public ReadOnly BackgroundStyle As New ElementStyle
        Public CheckValue As Object, Style As eDotNetBarStyle

        Public Property CheckBoxStyle As eCheckBoxStyle
            Get
                Return boxStyle
            End Get
            Set(value As eCheckBoxStyle)
                boxStyle = value
                Invalidate()
            End Set
        End Property

        Private ReadOnly Property IsRadio As Boolean
            Get
                Return boxStyle = eCheckBoxStyle.RadioButton
            End Get
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            If IsRadio AndAlso Checked Then Return ' a radio button stays on when clicked again
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If IsRadio AndAlso Checked AndAlso Parent IsNot Nothing Then
                For Each c In Parent.Controls.OfType(Of CheckBoxX)()
                    If c IsNot Me AndAlso c.IsRadio Then c.Checked = False
                Next
            End If
            MyBase.OnCheckedChanged(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Not IsRadio Then Return
            Dim r As New Rectangle(0, (Height - 14) \ 2, 14, 14), back = BackColor
            If back.A < 255 AndAlso Parent IsNot Nothing Then back = Parent.BackColor
            Using b As New SolidBrush(back)
                e.Graphics.FillRectangle(b, r)
            End Using
            ControlPaint.DrawRadioButton(e.Graphics, r.X, r.Y + 1, 13, 13, If(Checked, ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
        End Sub
    End Class

    ''' <summary>A combo box of DevComponents.Editors.ComboItem or bound items; owner drawing is left off.</summary>
    Public Class ComboBoxEx
        Inherits ComboBox
        Public Style As eDotNetBarStyle
        Public Shadows DrawMode As DrawMode
    End Class

    ''' <summary>A panel with a caption band; the controls added to it sit below the caption.</summary>
    Public Class GroupPanel
        Inherits PanelEx
        Public ReadOnly StyleMouseDown As New ElementStyle, StyleMouseOver As New ElementStyle
        Private ReadOnly Body As New Panel With {.Dock = DockStyle.Fill}

        Public Sub New()
            Padding = New Padding(1, 19, 1, 1)
            Controls.Add(Body)
        End Sub

        Protected Overrides Sub Decorate(g As Graphics)
            Using f As New Font(Font, FontStyle.Bold)
                TextRenderer.DrawText(g, Plain(Text), f, New Rectangle(4, 1, Width - 8, 18), ForeColor, TextFormatFlags.VerticalCenter)
            End Using
            ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
        End Sub

        Protected Overrides Function CreateControlsInstance() As ControlCollection
            Return New BodyControls(Me)
        End Function

        Private Class BodyControls
            Inherits ControlCollection
            Private ReadOnly Group As GroupPanel

            Public Sub New(owner As GroupPanel)
                MyBase.New(owner)
                Group = owner
            End Sub

            Public Overrides Sub Add(value As Control)
                If Group.Body Is Nothing OrElse value Is Group.Body Then MyBase.Add(value) Else Group.Body.Controls.Add(value)
            End Sub
        End Class
    End Class
End Namespace

Namespace DevComponents.Editors
    Public Class ComboItem
        Public Property Text As String

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    ''' <summary>Whole-number input; unlike NumericUpDown it has no limits until MinValue is set.</summary>
    Public Class IntegerInput
        Inherits NumericUpDown
        Public ReadOnly BackgroundStyle As New DotNetBar.ElementStyle, ButtonFreeText As New DotNetBar.InputButtonSettings(Me)
        ''' <summary>
        ''' ShowUpDown is never read: NumericUpDown always shows its arrow buttons, while
        ''' DotNetBar's IntegerInput shows them only when this is set.
        ''' </summary>
        Public ShowUpDown As Boolean

        Public Sub New()
            Minimum = Integer.MinValue
            Maximum = Integer.MaxValue
        End Sub

        Public Shadows Property Value As Integer
            Get
                Return CInt(MyBase.Value)
            End Get
            Set(value As Integer)
                MyBase.Value = value
            End Set
        End Property

        Public Property MinValue As Integer
            Get
                Return CInt(Minimum)
            End Get
            Set(value As Integer)
                Minimum = value
            End Set
        End Property
    End Class
End Namespace
