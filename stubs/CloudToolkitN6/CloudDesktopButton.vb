' Stands in for the CloudToolkitN6 library's CloudDesktopButton control (a commercial WinForms button that is not
' available here): a plain Control that paints a rounded box with its Icon above its ControlText and raises Click.
' Written from the designer properties the forms set; no other member of the library is used.
Namespace Global.CloudToolkitN6

    Public Class CloudDesktopButton
        Inherits System.Windows.Forms.Control

        Private _icon As System.Drawing.Image
        Private _text As String = ""
        Private _fillColor As System.Drawing.Color = System.Drawing.Color.White
        Private _borderColor As System.Drawing.Color = System.Drawing.Color.Gray
        Private _pressed As Boolean

        Public Sub New()
            SetStyle(System.Windows.Forms.ControlStyles.SupportsTransparentBackColor Or
                     System.Windows.Forms.ControlStyles.OptimizedDoubleBuffer Or
                     System.Windows.Forms.ControlStyles.UserPaint Or
                     System.Windows.Forms.ControlStyles.AllPaintingInWmPaint Or
                     System.Windows.Forms.ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property AnimationSpeed As Integer = 5
        Public Property BackgroundOpacity As Integer = 100
        Public Property BackgroundOpacity_MouseDown As Integer = 250
        Public Property BorderOpacity As Integer = 170
        Public Property BorderWidth As Integer = 1
        Public Property CornerRadius As Integer = 10
        Public Property DrawBlackTextBackground As Boolean

        Public Property BorderColor As System.Drawing.Color
            Get
                Return _borderColor
            End Get
            Set(value As System.Drawing.Color)
                _borderColor = value
                Invalidate()
            End Set
        End Property

        Public Property FillColor As System.Drawing.Color
            Get
                Return _fillColor
            End Get
            Set(value As System.Drawing.Color)
                _fillColor = value
                Invalidate()
            End Set
        End Property

        Public Property ControlText As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                Me.Text = _text
                Invalidate()
            End Set
        End Property

        Public Property Icon As System.Drawing.Image
            Get
                Return _icon
            End Get
            Set(value As System.Drawing.Image)
                _icon = value
                Invalidate()
            End Set
        End Property

        Private Shared Function Alpha(v As Integer) As Integer
            Return Math.Max(0, Math.Min(255, v))
        End Function

        Private Function RoundedBox(r As System.Drawing.Rectangle) As System.Drawing.Drawing2D.GraphicsPath
            Dim path As New System.Drawing.Drawing2D.GraphicsPath()
            Dim d As Integer = Math.Min(Math.Max(CornerRadius, 0) * 2, Math.Min(r.Width, r.Height))
            If d <= 1 Then
                path.AddRectangle(r)
                Return path
            End If
            path.AddArc(r.X, r.Y, d, d, 180, 90)
            path.AddArc(r.Right - d, r.Y, d, d, 270, 90)
            path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
            path.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
            path.CloseFigure()
            Return path
        End Function

        Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As System.Drawing.Graphics = e.Graphics
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
            Dim bw As Integer = Math.Max(BorderWidth, 0)
            Dim box As New System.Drawing.Rectangle(bw \ 2, bw \ 2, Math.Max(Width - bw - 1, 1), Math.Max(Height - bw - 1, 1))
            Using path As System.Drawing.Drawing2D.GraphicsPath = RoundedBox(box)
                Dim opacity As Integer = If(_pressed, BackgroundOpacity_MouseDown, BackgroundOpacity)
                Using b As New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(Alpha(opacity), _fillColor))
                    g.FillPath(b, path)
                End Using
                If bw > 0 Then
                    Using p As New System.Drawing.Pen(System.Drawing.Color.FromArgb(Alpha(BorderOpacity), _borderColor), bw)
                        g.DrawPath(p, path)
                    End Using
                End If
            End Using
            ' The caption is drawn smaller when it is wider than the button.
            Dim textFont As System.Drawing.Font = Font
            Dim textSize As System.Drawing.SizeF = g.MeasureString(_text, textFont)
            While textSize.Width > Width - 4 AndAlso textFont.Size > 6
                textFont = New System.Drawing.Font(Font.FontFamily, textFont.Size - 1, Font.Style)
                textSize = g.MeasureString(_text, textFont)
            End While
            Dim top As Integer = 4
            If _icon IsNot Nothing Then
                Dim room As Integer = Math.Max(Height - CInt(textSize.Height) - 12, 8)
                Dim side As Integer = Math.Min(Math.Min(room, Width - 8), Math.Max(_icon.Width, _icon.Height))
                Dim scale As Double = side / Math.Max(_icon.Width, _icon.Height)
                Dim w As Integer = CInt(_icon.Width * scale), h As Integer = CInt(_icon.Height * scale)
                g.DrawImage(_icon, New System.Drawing.Rectangle((Width - w) \ 2, top, w, h))
                top += h + 2
            Else
                top = CInt((Height - textSize.Height) / 2)
            End If
            Dim textRect As New System.Drawing.RectangleF(0, top, Width, textSize.Height)
            If DrawBlackTextBackground AndAlso _text <> "" Then
                Using b As New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(60, System.Drawing.Color.Black))
                    g.FillRectangle(b, (Width - textSize.Width) / 2 - 2, top, textSize.Width + 4, textSize.Height)
                End Using
            End If
            Using fmt As New System.Drawing.StringFormat()
                fmt.Alignment = System.Drawing.StringAlignment.Center
                Using b As New System.Drawing.SolidBrush(If(Enabled, ForeColor, System.Drawing.SystemColors.GrayText))
                    g.DrawString(_text, textFont, b, textRect, fmt)
                End Using
            End Using
        End Sub

        Protected Overrides Sub OnMouseDown(e As System.Windows.Forms.MouseEventArgs)
            _pressed = True
            Invalidate()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As System.Windows.Forms.MouseEventArgs)
            _pressed = False
            Invalidate()
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnKeyDown(e As System.Windows.Forms.KeyEventArgs)
            If e.KeyCode = System.Windows.Forms.Keys.Enter OrElse e.KeyCode = System.Windows.Forms.Keys.Space Then OnClick(EventArgs.Empty)
            MyBase.OnKeyDown(e)
        End Sub

    End Class

End Namespace
