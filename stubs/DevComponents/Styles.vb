' Stand-in for the DevComponents DotNetBar suite: the enums and the look-only style objects that the designers
' set. Their values are kept and otherwise ignored.
Namespace DevComponents.DotNetBar
    Public Enum eButtonColor : Flat : OrangeWithBackground : Office2007WithBackground : BlueWithBackground : End Enum
    Public Enum eDotNetBarStyle : StyleManagerControlled : Office2003 : Office2007 : Metro : End Enum
    Public Enum eCornerType : Square : End Enum
    Public Enum eStyleBorderType : None : Solid : End Enum
    Public Enum eStyleTextAlignment : Near : Center : Far : End Enum
    Public Enum eColorSchemePart : None : PanelText : PanelBorder : PanelBackground : PanelBackground2 : BarBackground2 : End Enum
    Public Enum ePopupAnimation : SystemDefault : End Enum
    Public Enum eTipPosition : Top : Left : Right : Bottom : End Enum
    Public Enum eShortcut : None : F2 : CtrlC : CtrlV : CtrlX : CtrlZ : End Enum
    Public Enum eCheckBoxStyle : CheckBox : RadioButton : End Enum
    Public Enum eBorderType : None : SingleLine : End Enum
    Public Enum eWatermarkBehavior : HideOnFocus : HideNonEmpty : End Enum
    Public Enum eScrollBarAppearance : [Default] : ApplicationScroll : End Enum
    Public Enum eOrientation : Horizontal : Vertical : End Enum

    ''' <summary>One look-only style object for BackgroundStyle, Border, Style and the like.</summary>
    Public Class ElementStyle
        Public [Class] As String, CornerType As eCornerType, CornerDiameter As Integer
        Public TextAlignment, TextLineAlignment As eStyleTextAlignment, Alignment As StringAlignment
        Public BackColorSchemePart, BackColor2SchemePart, BorderColorSchemePart, TextColorSchemePart As eColorSchemePart
        Public BorderTop, BorderLeft, BorderRight, BorderBottom As eStyleBorderType, Border As eBorderType
        Public BorderTopWidth, BorderLeftWidth, BorderRightWidth, BorderBottomWidth, BackColorGradientAngle, GradientAngle As Integer
        Public ReadOnly BackColor1 As New ColorEx, BorderColor As New ColorEx, ForeColor As New ColorEx
    End Class

    Public Class ColorEx
        Public ColorSchemePart As eColorSchemePart
    End Class

    Public Class RoundRectangleShapeDescriptor
        Public Sub New(cornerSize As Integer)
        End Sub
    End Class

    Friend Module Util
        ''' <summary>Text of DotNetBar markup such as "&lt;b&gt;Trial&lt;/b&gt;" without its tags.</summary>
        Function Plain(s As String) As String
            Return Text.RegularExpressions.Regex.Replace(If(s, ""), "<[^>]*>", "")
        End Function

        Function Fit(i As Image, s As Size) As Image
            Return If(i Is Nothing OrElse s.IsEmpty, i, New Bitmap(i, s))
        End Function

        ''' <summary>A check box or radio button glyph, for items drawn by a tool strip.</summary>
        Function Glyph(radio As Boolean, ticked As Boolean) As Image
            Dim b As New Bitmap(13, 13), st = If(ticked, ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat
            Using g = Graphics.FromImage(b)
                If radio Then ControlPaint.DrawRadioButton(g, 0, 0, 13, 13, st) Else ControlPaint.DrawCheckBox(g, 0, 0, 13, 13, st)
            End Using
            Return b
        End Function
    End Module

    ''' <summary>ButtonCustom / ButtonCustom2 of a TextBoxX, ButtonFreeText of an IntegerInput: a small button
    ''' docked at the right of its host once Visible.</summary>
    Public Class InputButtonSettings
        Friend ReadOnly B As New Button With {.Dock = DockStyle.Right, .Width = 20, .Text = "...", .TabStop = False, .Cursor = Cursors.Default}
        Private ReadOnly Host As Control
        Public Shortcut As eShortcut

        Friend Sub New(host As Control)
            Me.Host = host
        End Sub

        Public Property Image As Image
            Get
                Return B.Image
            End Get
            Set(value As Image)
                B.Image = Fit(value, New Size(16, 16))
                B.Text = If(value Is Nothing, "...", "")
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return B.Parent IsNot Nothing
            End Get
            Set(value As Boolean)
                If value Then Host.Controls.Add(B) Else Host.Controls.Remove(B)
            End Set
        End Property
    End Class
End Namespace
