' Stand-in for the DevComponents DotNetBar forms, tabs, themes, tips and gauges, built on Windows Forms.
Imports DevComponents.DotNetBar.Metro
Imports DevComponents.DotNetBar.Metro.ColorTables

Namespace DevComponents.DotNetBar.Metro.ColorTables
    ''' <summary>A colour theme: the canvas colour of the forms and the base colour of their bars.</summary>
    Public Class MetroColorGeneratorParameters
        Public ReadOnly CanvasColor, BaseColor As Color, ThemeName As String

        Public Sub New(canvasColor As Color, baseColor As Color, Optional themeName As String = "")
            Me.CanvasColor = canvasColor
            Me.BaseColor = baseColor
            Me.ThemeName = themeName
        End Sub

        Public Shared Function GetAllPredefinedThemes() As MetroColorGeneratorParameters()
            Return {New MetroColorGeneratorParameters(Color.White, Color.FromArgb(43, 87, 154), "Blue"),
                    New MetroColorGeneratorParameters(Color.FromArgb(242, 248, 242), Color.FromArgb(33, 115, 70), "Green"),
                    New MetroColorGeneratorParameters(Color.FromArgb(252, 246, 240), Color.FromArgb(210, 71, 38), "Orange"),
                    New MetroColorGeneratorParameters(Color.FromArgb(247, 243, 250), Color.FromArgb(104, 33, 122), "Purple"),
                    New MetroColorGeneratorParameters(Color.FromArgb(251, 242, 242), Color.FromArgb(164, 38, 44), "Red"),
                    New MetroColorGeneratorParameters(Color.FromArgb(240, 248, 248), Color.FromArgb(0, 120, 130), "Teal"),
                    New MetroColorGeneratorParameters(Color.FromArgb(238, 238, 238), Color.FromArgb(68, 68, 68), "Graphite")}
        End Function
    End Class
End Namespace

Namespace DevComponents.DotNetBar.Metro
    ''' <summary>
    ''' Only the caption text and the colours are taken on; the form keeps the standard window title
    ''' bar and border rather than DotNetBar's drawn Metro frame.
    ''' </summary>
    Public Class MetroForm
        Inherits Form
        Private title As String

        ''' <summary>Shown as the window caption without its markup tags.</summary>
        Public Property TitleText As String
            Get
                Return title
            End Get
            Set(value As String)
                title = value
                Text = Plain(value)
            End Set
        End Property

        ''' <summary>
        ''' A form shown with Show beside a running dialog (the print preview) gets a context of its own: under Mono it
        ''' would share the dialog's, left empty by any earlier dialog, and Mono then hands the focus back to the dialog
        ''' each time the form is activated, which closes its drop-down lists as soon as they open.
        ''' </summary>
        Protected Overrides Sub OnLoad(e As EventArgs)
            If Not Modal Then GetType(Form).GetField("context", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.SetValue(Me, New ApplicationContext())
            MyBase.OnLoad(e)
            If StyleManager.MetroColorGeneratorParameters IsNot Nothing Then ApplyTheme(StyleManager.MetroColorGeneratorParameters)
        End Sub

        ''' <summary>The canvas colour goes to the form and its tab panels, the base colour to its bars and status bar.</summary>
        Friend Sub ApplyTheme(theme As MetroColorGeneratorParameters)
            BackColor = theme.CanvasColor
            Recolor(Me, theme)
        End Sub

        Private Shared Sub Recolor(parent As Control, theme As MetroColorGeneratorParameters)
            For Each c As Control In parent.Controls
                If c.GetType Is GetType(Bar) OrElse TypeOf c Is MetroStatusBar Then
                    Dim strip = DirectCast(c, ToolStrip) ' ToolStrip hides Control.BackColor with its own
                    strip.Renderer = New PlainRenderer
                    strip.BackColor = theme.BaseColor
                    strip.ForeColor = If(theme.BaseColor.GetBrightness < 0.5, Color.White, Color.Black)
                Else
                    If TypeOf c Is TabControlPanel Then c.BackColor = theme.CanvasColor
                    Recolor(c, theme)
                End If
            Next
        End Sub

        Private Class PlainRenderer
            Inherits ToolStripSystemRenderer

            Protected Overrides Sub OnRenderToolStripBackground(e As ToolStripRenderEventArgs)
                e.Graphics.Clear(e.ToolStrip.BackColor)
            End Sub
        End Class
    End Class
End Namespace

Namespace DevComponents.DotNetBar
    Public Class StyleManager
        Inherits Component
        Private Shared theme As MetroColorGeneratorParameters

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>Setting a theme recolours the open MetroForms; forms opened later take it when they load.</summary>
        Public Shared Property MetroColorGeneratorParameters As MetroColorGeneratorParameters
            Get
                Return theme
            End Get
            Set(value As MetroColorGeneratorParameters)
                theme = value
                For Each f In Application.OpenForms.OfType(Of MetroForm)().ToList()
                    f.ApplyTheme(value)
                Next
            End Set
        End Property
    End Class

    ''' <summary>A borderless message form with a gradient from BackColor down to BackColor2.</summary>
    Public Class Balloon
        Inherits Form
        Public BackColor2 As Color = Color.White, BorderColor As Color = Color.SteelBlue, CaptionFont As Font
        ''' <summary>
        ''' TipPosition and TipOffset are never read, so no pointer is drawn. No close button
        ''' appears, whatever ShowCloseButton says. DotNetBar's Balloon draws both.
        ''' </summary>
        Public ShowCloseButton As Boolean = True, TipPosition As eTipPosition, TipOffset As Integer

        Public Sub New()
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        End Sub

        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            If ClientSize.Width < 2 OrElse ClientSize.Height < 2 Then Return
            Using b As New Drawing2D.LinearGradientBrush(ClientRectangle, BackColor, BackColor2, 90.0F), p As New Pen(BorderColor)
                e.Graphics.FillRectangle(b, ClientRectangle)
                e.Graphics.DrawRectangle(p, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
            End Using
        End Sub
    End Class

    ''' <summary>
    ''' A plain ToolTip, so tips appear in the system style rather than as DotNetBar balloon
    ''' pop-ups.
    ''' </summary>
    Public Class BalloonTip
        Inherits ToolTip

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub

        Public Property Enabled As Boolean
            Get
                Return Active
            End Get
            Set(value As Boolean)
                Active = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries no data, while DotNetBar's version reports the old and the new tab. Handlers of
    ''' SelectedTabChanged here must read SelectedTab themselves.
    ''' </summary>
    Public Class TabStripTabChangedEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>A tab: its page of the TabControl shows the AttachedControl (a TabControlPanel).</summary>
    Public Class TabItem
        Inherits Component
        Friend ReadOnly Page As New TabPage
        Private attached As Control

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Name As String
            Get
                Return Page.Name
            End Get
            Set(value As String)
                Page.Name = value
            End Set
        End Property

        Public Property Text As String
            Get
                Return Page.Text
            End Get
            Set(value As String)
                Page.Text = value
            End Set
        End Property

        Public Property AttachedControl As Control
            Get
                Return attached
            End Get
            Set(value As Control)
                If value Is attached Then Return
                attached = value
                value.Dock = DockStyle.Fill
                Page.Controls.Add(value)
                If TypeOf value Is TabControlPanel Then DirectCast(value, TabControlPanel).TabItem = Me
            End Set
        End Property
    End Class

    Public Class TabControlPanel
        Inherits PanelEx
        Private item As TabItem

        Public Property TabItem As TabItem
            Get
                Return item
            End Get
            Set(value As TabItem)
                If value Is item Then Return
                item = value
                If value IsNot Nothing Then value.AttachedControl = Me
            End Set
        End Property
    End Class

    ''' <summary>A tab control whose Tabs are TabItems; the TabControlPanels join it through their tabs.</summary>
    Public Class TabControl
        Inherits System.Windows.Forms.TabControl
        Public ReadOnly Tabs As New TabItemCollection(Me)
        Public Event SelectedTabChanged As EventHandler(Of TabStripTabChangedEventArgs)

        Public Property SelectedTabIndex As Integer
            Get
                Return SelectedIndex
            End Get
            Set(value As Integer)
                SelectedIndex = value
            End Set
        End Property

        Public Shadows Property SelectedTab As TabItem
            Get
                Return If(SelectedIndex >= 0 AndAlso SelectedIndex < Tabs.Count, Tabs(SelectedIndex), Nothing)
            End Get
            Set(value As TabItem)
                SelectedIndex = Tabs.IndexOf(value)
            End Set
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent SelectedTabChanged(Me, New TabStripTabChangedEventArgs)
        End Sub

        Protected Overrides Function CreateControlsInstance() As Control.ControlCollection
            Return New PagesOnly(Me)
        End Function

        ''' <summary>A TabControlPanel added to the control goes onto its tab's page instead, when the tab is attached.</summary>
        Private Class PagesOnly
            Inherits System.Windows.Forms.TabControl.ControlCollection

            Public Sub New(owner As TabControl)
                MyBase.New(owner)
            End Sub

            Public Overrides Sub Add(value As Control)
                If TypeOf value Is TabPage Then MyBase.Add(value)
            End Sub
        End Class

        Public Class TabItemCollection
            Inherits Collection(Of TabItem)
            Private ReadOnly Owner As TabControl

            Friend Sub New(owner As TabControl)
                Me.Owner = owner
            End Sub

            Protected Overrides Sub InsertItem(index As Integer, item As TabItem)
                MyBase.InsertItem(index, item)
                Owner.TabPages.Insert(index, item.Page)
            End Sub
        End Class
    End Class
End Namespace

Namespace DevComponents.Instrumentation
    Public Class GaugeItem
        Friend Owner As Control
        Public Name As String
    End Class

    Public Class NumericIndicator
        Inherits GaugeItem
        Private number As Double

        Public Property Value As Double
            Get
                Return number
            End Get
            Set(value As Double)
                number = value
                If Owner IsNot Nothing Then Owner.Invalidate()
            End Set
        End Property
    End Class

    Public Class GaugeItemCollection
        Inherits Collection(Of GaugeItem)
        Private ReadOnly Owner As Control

        Friend Sub New(owner As Control)
            Me.Owner = owner
        End Sub

        ''' <summary>A gauge given no items reads as one numeric indicator.</summary>
        Default Public Shadows ReadOnly Property Item(index As Integer) As GaugeItem
            Get
                If Count = 0 Then Add(New NumericIndicator)
                Return MyBase.Item(index)
            End Get
        End Property

        Public Sub AddRange(items As GaugeItem())
            For Each i In items
                Add(i)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GaugeItem)
            item.Owner = Owner
            MyBase.InsertItem(index, item)
            Owner.Invalidate()
        End Sub
    End Class

    ''' <summary>Shows the values of its numeric indicators as large whole numbers.</summary>
    Public Class GaugeControl
        Inherits Control
        Public ReadOnly GaugeItems As GaugeItemCollection

        Public Sub New()
            GaugeItems = New GaugeItemCollection(Me)
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim s = String.Join("  ", GaugeItems.OfType(Of NumericIndicator)().Select(Function(n) n.Value.ToString("0")))
            Using f As New Font(Font.FontFamily, Math.Max(8, Height \ 3), FontStyle.Bold, GraphicsUnit.Pixel)
                TextRenderer.DrawText(e.Graphics, s, f, ClientRectangle, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            End Using
        End Sub
    End Class
End Namespace
