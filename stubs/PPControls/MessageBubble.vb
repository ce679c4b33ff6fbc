' Replaces PPControls.MessageBubble from the maker's own control library (not available): WORKING REPLACEMENT.
' Written from the program's calls only (fMessenger's chat panel, a top-down FlowLayoutPanel).
'
' One chat message: a rounded bubble in BubbleColour holding MessageText (MessageTextColour, the
' control's Font) and, under it, the send time (DateTimeColour) with a small "SMS" mark when ShowSMSIcon
' is set. The caller sets Width (the panel's width); the control sets its own Height to fit the text,
' and again whenever Width, Font, Padding or the text change. The bubble takes at most three quarters of
' the width, at the left, or at the right when RightAlign is set (the user's own messages). Right-clicks
' reach the caller through MouseUp (fMessenger's Copy menu reads MessageText).
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace PPControls

    Public Class MessageBubble
        Inherits Control

        Private Const Radius As Integer = 10

        Private m_MessageText As String = ""
        Private m_DateTime As Date = Date.MinValue
        Private m_BubbleColour As Color = Color.LightBlue
        Private m_MessageTextColour As Color = Color.Black
        Private m_DateTimeColour As Color = Color.Gray
        Private m_RightAlign As Boolean
        Private m_ShowSMSIcon As Boolean
        Private m_Sizing As Boolean

        Public Sub New()
            MyBase.New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw, True)
            SetStyle(ControlStyles.Selectable, False)
            TabStop = False
            Size = New Size(250, 40)
        End Sub

#Region "Properties"

        Public Property MessageText As String
            Get
                Return m_MessageText
            End Get
            Set(value As String)
                m_MessageText = If(value, "")
                FitHeight()
            End Set
        End Property

        ''' <summary>When the message was sent, shown under the text.</summary>
        Public Property DateTime As Date
            Get
                Return m_DateTime
            End Get
            Set(value As Date)
                m_DateTime = value
                FitHeight()
            End Set
        End Property

        Public Property BubbleColour As Color
            Get
                Return m_BubbleColour
            End Get
            Set(value As Color)
                m_BubbleColour = value
                Invalidate()
            End Set
        End Property

        Public Property MessageTextColour As Color
            Get
                Return m_MessageTextColour
            End Get
            Set(value As Color)
                m_MessageTextColour = value
                Invalidate()
            End Set
        End Property

        Public Property DateTimeColour As Color
            Get
                Return m_DateTimeColour
            End Get
            Set(value As Color)
                m_DateTimeColour = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Places the bubble at the right (messages the user sent).</summary>
        Public Property RightAlign As Boolean
            Get
                Return m_RightAlign
            End Get
            Set(value As Boolean)
                m_RightAlign = value
                Invalidate()
            End Set
        End Property

        Public Property ShowSMSIcon As Boolean
            Get
                Return m_ShowSMSIcon
            End Get
            Set(value As Boolean)
                m_ShowSMSIcon = value
                Invalidate()
            End Set
        End Property

#End Region

#Region "Layout"

        Private ReadOnly Property TextFlags As TextFormatFlags
            Get
                Return TextFormatFlags.WordBreak Or TextFormatFlags.NoPrefix Or TextFormatFlags.TextBoxControl Or TextFormatFlags.NoPadding
            End Get
        End Property

        Private Function DateText() As String
            If m_DateTime = Date.MinValue Then Return ""
            Return m_DateTime.ToString("h:mm tt")
        End Function

        Private Function SmallFont() As Font
            Return New Font(Font.FontFamily, Math.Max(6.0!, Font.Size - 1.5!), FontStyle.Regular)
        End Function

        ''' <summary>The bubble's rectangle and the text's rectangle inside it for the current width.</summary>
        Private Sub Measure(g As Graphics, ByRef rBubble As Rectangle, ByRef rText As Rectangle, ByRef rDate As Rectangle)
            Dim nAvail As Integer = Math.Max(40, Width - Padding.Horizontal)
            Dim nMaxBubble As Integer = Math.Max(40, nAvail * 3 \ 4)
            Dim nMaxText As Integer = Math.Max(10, nMaxBubble - 2 * Radius)
            Dim szText As Size = TextRenderer.MeasureText(g, If(m_MessageText = "", " ", m_MessageText), Font, New Size(nMaxText, Integer.MaxValue), TextFlags)
            Dim szDate As Size
            Using f As Font = SmallFont()
                szDate = TextRenderer.MeasureText(g, DateText() & If(m_ShowSMSIcon, "  SMS", "") & " ", f, New Size(Integer.MaxValue, Integer.MaxValue), TextFormatFlags.NoPadding Or TextFormatFlags.SingleLine)
            End Using
            Dim nInner As Integer = Math.Min(nMaxText, Math.Max(szText.Width + 4, szDate.Width))
            Dim w As Integer = nInner + 2 * Radius
            Dim h As Integer = szText.Height + szDate.Height + Radius + Radius \ 2 + 2
            Dim x As Integer = If(m_RightAlign, Width - Padding.Right - w, Padding.Left)
            rBubble = New Rectangle(x, Padding.Top, w, h)
            rText = New Rectangle(x + Radius, Padding.Top + Radius \ 2 + 2, nInner, szText.Height)
            rDate = New Rectangle(x + Radius, rText.Bottom + 2, nInner, szDate.Height)
        End Sub

        ''' <summary>Sets the height to fit the bubble at the current width.</summary>
        Private Sub FitHeight()
            If m_Sizing Then Return
            m_Sizing = True
            Try
                Using bmp As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bmp)
                    Dim rBubble, rText, rDate As Rectangle
                    Measure(g, rBubble, rText, rDate)
                    Dim h As Integer = rBubble.Bottom + Padding.Bottom
                    If Height <> h Then Height = h
                End Using
            Finally
                m_Sizing = False
            End Try
            Invalidate()
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            FitHeight()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            FitHeight()
        End Sub

        Protected Overrides Sub OnPaddingChanged(e As EventArgs)
            MyBase.OnPaddingChanged(e)
            FitHeight()
        End Sub

#End Region

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim cParent As Color = If(Parent IsNot Nothing, Parent.BackColor, Color.White)
            If cParent.A < 255 Then cParent = Color.White
            g.Clear(cParent)
            g.SmoothingMode = SmoothingMode.AntiAlias

            Dim rBubble, rText, rDate As Rectangle
            Measure(g, rBubble, rText, rDate)

            Using gp As New GraphicsPath
                Dim d As Integer = Radius * 2
                Dim rb As Rectangle = rBubble
                rb.Width -= 1 : rb.Height -= 1
                gp.AddArc(rb.X, rb.Y, d, d, 180, 90)
                gp.AddArc(rb.Right - d, rb.Y, d, d, 270, 90)
                gp.AddArc(rb.Right - d, rb.Bottom - d, d, d, 0, 90)
                gp.AddArc(rb.X, rb.Bottom - d, d, d, 90, 90)
                gp.CloseFigure()
                Using br As New SolidBrush(m_BubbleColour)
                    g.FillPath(br, gp)
                End Using
            End Using

            TextRenderer.DrawText(g, m_MessageText, Font, rText, m_MessageTextColour, TextFlags)

            Using f As Font = SmallFont()
                Dim flags As TextFormatFlags = TextFormatFlags.NoPadding Or TextFormatFlags.SingleLine Or
                                               If(m_RightAlign, TextFormatFlags.Right, TextFormatFlags.Left)
                Dim sDate As String = DateText()
                If m_ShowSMSIcon Then
                    ' The SMS mark: a small framed "SMS" beside the time.
                    Dim szSms As Size = TextRenderer.MeasureText(g, "SMS", f, New Size(Integer.MaxValue, Integer.MaxValue), TextFormatFlags.NoPadding)
                    Dim szDate As Size = TextRenderer.MeasureText(g, sDate, f, New Size(Integer.MaxValue, Integer.MaxValue), TextFormatFlags.NoPadding)
                    Dim xSms As Integer = If(m_RightAlign, rDate.Right - szDate.Width - szSms.Width - 8, rDate.X + szDate.Width + 6)
                    Dim rSms As New Rectangle(xSms, rDate.Y, szSms.Width + 2, szSms.Height)
                    Using pn As New Pen(m_DateTimeColour)
                        g.DrawRectangle(pn, rSms.X - 1, rSms.Y, rSms.Width + 1, rSms.Height - 1)
                    End Using
                    TextRenderer.DrawText(g, "SMS", f, rSms, m_DateTimeColour, TextFormatFlags.NoPadding Or TextFormatFlags.HorizontalCenter)
                End If
                TextRenderer.DrawText(g, sDate, f, rDate, m_DateTimeColour, flags)
            End Using
        End Sub

    End Class

End Namespace
