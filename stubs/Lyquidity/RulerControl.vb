' Stand-in for Lyquidity.UtilityLibrary.Controls.RulerControl: a horizontal ruler in inches whose
' marks stand on its bottom edge, drawn from the properties the text editor sets.
Namespace Lyquidity.UtilityLibrary.Controls
    Public Enum enumOrientation
        Horizontal
    End Enum
    Public Enum enumRulerAlignment
        Bottom
    End Enum
    Public Enum enumScaleMode
        Inches
    End Enum

    Public Class RulerControl
        Inherits Control
        Public Property ActualSize As Boolean = True
        Public Property BorderStyle As Border3DStyle = Border3DStyle.Etched
        Public Property DivisionMarkFactor As Integer = 5
        Public Property Divisions As Integer = 10
        Public Property MajorInterval As Integer = 1
        Public Property MiddleMarkFactor As Integer = 3
        Public Property MouseTrackingOn As Boolean
        ''' <summary>
        ''' Orientation, RulerAlignment and ScaleMode are kept but never read, so this stub always
        ''' draws a horizontal inch scale with marks on its bottom edge, whereas the library's
        ''' control follows these settings for vertical rulers and other units.
        ''' </summary>
        Public Property Orientation As enumOrientation
        Public Property RulerAlignment As enumRulerAlignment
        Public Property ScaleMode As enumScaleMode
        Public Property StartValue As Double
        Public Property VerticalNumbers As Boolean
        Public Property ZoomFactor As Double = 1
        Private mouseX As Integer = -1

        Public Sub New()
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        ' A major mark with its number every MajorInterval inches, Divisions marks between, the
        ' middle one longer; a mark's length is the height divided by its factor.
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim stepX As Double = If(ActualSize, g.DpiX, 96) * ZoomFactor * MajorInterval / Divisions
            Dim h As Integer = ClientSize.Height
            Using p As New Pen(ForeColor), b As New SolidBrush(ForeColor), sf As New StringFormat
                If VerticalNumbers Then sf.FormatFlags = StringFormatFlags.DirectionVertical
                For i As Integer = 0 To CInt(ClientSize.Width / stepX)
                    Dim x As Single = CSng(i * stepX)
                    Dim len As Integer = h \ DivisionMarkFactor
                    If i Mod Divisions = 0 Then
                        len = h
                        g.DrawString((StartValue + i \ Divisions * MajorInterval).ToString, Font, b, x + 1, 0, sf)
                    ElseIf Divisions Mod 2 = 0 AndAlso i Mod (Divisions \ 2) = 0 Then
                        len = h \ MiddleMarkFactor
                    End If
                    g.DrawLine(p, x, h - len, x, h)
                Next
                If MouseTrackingOn AndAlso mouseX >= 0 Then g.DrawLine(p, mouseX, 0, mouseX, h)
            End Using
            ControlPaint.DrawBorder3D(g, ClientRectangle, BorderStyle)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If MouseTrackingOn Then
                mouseX = e.X
                Invalidate()
            End If
        End Sub
    End Class
End Namespace
