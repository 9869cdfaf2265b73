Imports System.ComponentModel
Imports System.Drawing.Drawing2D

''' <summary>
''' A button that paints its own image, background, border and caption.
''' </summary>
''' <remarks>
'''Purpose: The key of the calculator; it looks pressed between MouseDown and MouseUp.
'''Usage: DoMouseDown/DoMouseUp let the keyboard press it as the mouse does.
''' </remarks>
Public Class CustomButton
    Inherits Control

    ''' <summary>
    ''' Used when the gradient is off; the default Transparent fills nothing, so the control's own
    ''' BackColor, painted before OnPaint, shows through.
    ''' </summary>
    Private _ButtonBackColor As Color = Color.Transparent
    Private _ButtonBorderColor As Color = Color.White
    Private _ButtonImage As Image
    Private _ButtonImageLayout As ImageLayout = ImageLayout.Stretch
    Private _ButtonRadius As Integer
    Private _TextAlign As ContentAlignment = ContentAlignment.MiddleCenter
    ''' <summary>
    ''' Starts with Background False, so a new button paints its plain colour.
    ''' </summary>
    Private _Gradient As New GradientOptions
    ''' <summary>
    ''' True only between OnMouseDown and OnMouseUp; while it is set, OnPaint lays the dark overlay.
    ''' </summary>
    Private IsPressed As Boolean

    Public Sub New()
        ' The layered fills of OnPaint go to an off-screen buffer, which avoids flicker;
        ' ResizeRedraw repaints on resize, because the shape, gradient and image layout all depend
        ' on the size.
        SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        SetStyle(ControlStyles.StandardDoubleClick, False) 'Every click is a Click.
    End Sub

#Region "Public Properties"

    Public Property ButtonBackColor() As Color
        Get
            Return _ButtonBackColor
        End Get
        Set(ByVal value As Color)
            _ButtonBackColor = value
            Invalidate()
        End Set
    End Property

    Public Property ButtonBorderColor() As Color
        Get
            Return _ButtonBorderColor
        End Get
        Set(ByVal value As Color)
            _ButtonBorderColor = value
            Invalidate()
        End Set
    End Property

    Public Property ButtonImage() As Image
        Get
            Return _ButtonImage
        End Get
        Set(ByVal value As Image)
            _ButtonImage = value
            Invalidate()
        End Set
    End Property

    Public Property ButtonImageLayout() As ImageLayout
        Get
            Return _ButtonImageLayout
        End Get
        Set(ByVal value As ImageLayout)
            _ButtonImageLayout = value
            Invalidate()
        End Set
    End Property

    Public Property ButtonRadius() As Integer
        Get
            Return _ButtonRadius
        End Get
        Set(ByVal value As Integer)
            _ButtonRadius = value
            Invalidate()
        End Set
    End Property

    Public Property TextAlign() As ContentAlignment
        Get
            Return _TextAlign
        End Get
        Set(ByVal value As ContentAlignment)
            _TextAlign = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Never Nothing: the designer sets its members, such as Gradient.Orientation.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
    Public Property Gradient() As GradientOptions
        Get
            Return _Gradient
        End Get
        Set(ByVal value As GradientOptions)
            ' Nothing is ignored and the old options are kept. Setting a member of the returned
            ' object, such as Gradient.Background, doesn't repaint by itself; the next Invalidate
            ' shows it.
            If value IsNot Nothing Then _Gradient = value
            Invalidate()
        End Set
    End Property

#End Region

#Region "Public Methods"

    ''' <summary>Does what a real press does: the pressed look and MouseDown.</summary>
    Public Sub DoMouseDown(ByVal e As MouseEventArgs)
        OnMouseDown(e)
    End Sub

    ''' <summary>Does what a real release over the button does: MouseUp, then Click.</summary>
    Public Sub DoMouseUp(ByVal e As MouseEventArgs)
        OnMouseUp(e)
        ' The base OnMouseUp raises only MouseUp, so Click is raised here; MouseClick is not
        ' raised.
        OnClick(e)
    End Sub

#End Region

#Region "Overrides"

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        IsPressed = True
        'Paint now and wait for the screen, so that a key the keyboard holds shows pressed.
        Refresh()
        Using g As Graphics = CreateGraphics()
            g.Flush(FlushIntention.Sync)
        End Using
        ' Called after the paint, so MouseDown handlers run with the pressed look already on
        ' screen.
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        IsPressed = False
        ' Unlike OnMouseDown, the release only queues a repaint.
        Invalidate()
        MyBase.OnMouseUp(e)
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        Invalidate()
        MyBase.OnTextChanged(e)
    End Sub

    Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
        Invalidate()
        MyBase.OnFontChanged(e)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        ' One pixel short of the size, so the border's right and bottom edges fall inside the
        ' client area.
        Dim bounds As New Rectangle(0, 0, Width - 1, Height - 1)
        ' Capped at half the shorter side so that opposite arcs at most meet: a 60×40 button with
        ' ButtonRadius 30 gets radius 20, and its ends become half circles; zero or less gives
        ' square corners.
        Dim radius As Integer = Math.Min(ButtonRadius, Math.Min(Width, Height) \ 2)

        Using path As New GraphicsPath
            If radius > 0 Then 'Rounded corners.
                ' Quarter arcs run clockwise from the top-left; AddArc links each to the one
                ' before with a straight edge, and CloseFigure adds the left side.
                path.AddArc(bounds.Left, bounds.Top, radius * 2, radius * 2, 180, 90)
                path.AddArc(bounds.Right - radius * 2, bounds.Top, radius * 2, radius * 2, 270, 90)
                path.AddArc(bounds.Right - radius * 2, bounds.Bottom - radius * 2, radius * 2, radius * 2, 0, 90)
                path.AddArc(bounds.Left, bounds.Bottom - radius * 2, radius * 2, radius * 2, 90, 90)
                path.CloseFigure()
                g.SmoothingMode = SmoothingMode.AntiAlias
            Else
                path.AddRectangle(bounds)
            End If

            'Background: the gradient, or the plain color.
            If Gradient.Background Then
                ' The brush spans the client rectangle while FillPath keeps paint inside the
                ' shape, so the gradient runs edge to edge.
                Using brush As New LinearGradientBrush(ClientRectangle, Gradient.StartColor, Gradient.EndColor, Gradient.Orientation)
                    g.FillPath(brush, path)
                End Using
            Else
                Using brush As New SolidBrush(ButtonBackColor)
                    g.FillPath(brush, path)
                End Using
            End If

            'Image, laid out as ButtonImageLayout says.
            If ButtonImage IsNot Nothing Then
                ' The clip keeps every layout inside the rounded corners and crops images larger
                ' than the control.
                g.SetClip(path)
                Select Case ButtonImageLayout
                    Case ImageLayout.None
                        g.DrawImage(ButtonImage, 0, 0, ButtonImage.Width, ButtonImage.Height)
                    Case ImageLayout.Tile
                        Using brush As New TextureBrush(ButtonImage)
                            g.FillRectangle(brush, ClientRectangle)
                        End Using
                    Case ImageLayout.Center
                        ' A 30×30 image on a 60×40 button lands at (15, 5); larger images get
                        ' negative offsets.
                        g.DrawImage(ButtonImage, (Width - ButtonImage.Width) \ 2, (Height - ButtonImage.Height) \ 2, ButtonImage.Width, ButtonImage.Height)
                    Case ImageLayout.Stretch
                        g.DrawImage(ButtonImage, ClientRectangle)
                    Case ImageLayout.Zoom
                        ' Largest scale that fits both sides: 30×30 on 60×40 gives min(2, 1.33),
                        ' so the image is drawn 40×40 at (10, 0).
                        Dim scale As Double = Math.Min(Width / ButtonImage.Width, Height / ButtonImage.Height)
                        Dim size As New Size(CInt(ButtonImage.Width * scale), CInt(ButtonImage.Height * scale))
                        g.DrawImage(ButtonImage, New Rectangle((Width - size.Width) \ 2, (Height - size.Height) \ 2, size.Width, size.Height))
                End Select
                ' Without this, the border and caption would be clipped too.
                g.ResetClip()
            End If

            'Pressed look: darkened.
            If IsPressed Then
                ' Alpha 96 of 255 keeps about 62% of each channel, so a red of 200 becomes about
                ' 125. It covers the background and image but comes before the border and caption,
                ' which keep their colours.
                Using brush As New SolidBrush(Color.FromArgb(96, Color.Black))
                    g.FillPath(brush, path)
                End Using
            End If

            Using pen As New Pen(ButtonBorderColor)
                g.DrawPath(pen, path)
            End Using
        End Using

        'Caption, placed as TextAlign says.
        Using format As New StringFormat, brush As New SolidBrush(ForeColor)
            ' ContentAlignment has one bit per cell, so masking with the three Left or the three
            ' Right values picks the column; the Center values match neither.
            If (TextAlign And (ContentAlignment.TopLeft Or ContentAlignment.MiddleLeft Or ContentAlignment.BottomLeft)) <> 0 Then
                format.Alignment = StringAlignment.Near
            ElseIf (TextAlign And (ContentAlignment.TopRight Or ContentAlignment.MiddleRight Or ContentAlignment.BottomRight)) <> 0 Then
                format.Alignment = StringAlignment.Far
            Else
                format.Alignment = StringAlignment.Center
            End If
            ' The values rise by row (Top 1–4, Middle 16–64, Bottom 256–1024): BottomCenter, 512,
            ' is at least BottomLeft, 256, so it goes to the bottom.
            If TextAlign < ContentAlignment.MiddleLeft Then
                format.LineAlignment = StringAlignment.Near
            ElseIf TextAlign >= ContentAlignment.BottomLeft Then
                format.LineAlignment = StringAlignment.Far
            Else
                format.LineAlignment = StringAlignment.Center
            End If
            ' Aligned within the whole client rectangle, so Near and Far put the text against the
            ' control's edges.
            g.DrawString(Text, Font, brush, ClientRectangle, format)
        End Using

        ' Raises Paint after the button is drawn, so handlers draw on top.
        MyBase.OnPaint(e)
    End Sub

#End Region

End Class
