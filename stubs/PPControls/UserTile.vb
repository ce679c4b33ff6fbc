' Replaces PPControls.UserTile from the maker's own control library (not available): WORKING REPLACEMENT.
' Written from the program's calls only (fMessenger's and fUsers' user lists).
'
' One user in a list of tiles docked to the top of a panel: a coloured circle with the user's initials,
' a first line (the name), a second line (workstation, user type or "Offline") and, at the right, a
' counter badge (unread messages; an empty Counter hides it). The tile paints itself, takes the focus
' (Select, Tab, GotFocus, KeyDown/KeyPress), and raises Click/DoubleClick/MouseUp like any control.
' Worked out from the callers:
' - Padding is left in the parent's colour (fMessenger/fUsers add a 3-pixel bottom padding and grow
'   the tile by 3 to leave a gap between tiles).
' - BaseBackColor is the resting background; a Selected tile uses ClickBackColor and the Click line
'   colours; Line1ForeColor/Line2ForeColor colour the lines otherwise.
' - Line1.Text/Line2.Text set the two lines; the tile repaints when they change.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace PPControls

    Public Class UserTile
        Inherits Control

        ''' <summary>One text line of a tile. Setting Text repaints the tile.</summary>
        Public Class TileLine
            Private ReadOnly m_Owner As UserTile
            Private m_Text As String = ""

            Friend Sub New(owner As UserTile)
                m_Owner = owner
            End Sub

            Public Property Text As String
                Get
                    Return m_Text
                End Get
                Set(value As String)
                    m_Text = If(value, "")
                    m_Owner.Invalidate()
                End Set
            End Property

            Public Overrides Function ToString() As String
                Return m_Text
            End Function
        End Class

        Private m_ID As Long
        Private m_Initials As String = ""
        Private m_InitialsColour As Color = Color.SteelBlue
        Private ReadOnly m_Line1 As TileLine
        Private ReadOnly m_Line2 As TileLine
        Private m_Line1ForeColor As Color = Color.Black
        Private m_Line2ForeColor As Color = Color.DimGray
        Private m_ClickLine1ForeColor As Color = Color.Black
        Private m_ClickLine2ForeColor As Color = Color.DimGray
        Private m_BaseBackColor As Color = Color.White
        Private m_ClickBackColor As Color = Color.Gainsboro
        Private m_Counter As String = ""
        Private m_IsOnline As Boolean
        Private m_Selected As Boolean
        Private m_Hover As Boolean

        Public Sub New()
            MyBase.New()
            m_Line1 = New TileLine(Me)
            m_Line2 = New TileLine(Me)
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable Or ControlStyles.StandardClick Or
                     ControlStyles.StandardDoubleClick, True)
            TabStop = True
            Cursor = Cursors.Hand
            Font = New Font("Open Sans", 9.0!)
            Size = New Size(220, 48)
        End Sub

#Region "Properties"

        Public Property ID As Long
            Get
                Return m_ID
            End Get
            Set(value As Long)
                m_ID = value
            End Set
        End Property

        Public Property Initials As String
            Get
                Return m_Initials
            End Get
            Set(value As String)
                m_Initials = If(value, "")
                Invalidate()
            End Set
        End Property

        Public Property InitialsColour As Color
            Get
                Return m_InitialsColour
            End Get
            Set(value As Color)
                m_InitialsColour = value
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property Line1 As TileLine
            Get
                Return m_Line1
            End Get
        End Property

        Public ReadOnly Property Line2 As TileLine
            Get
                Return m_Line2
            End Get
        End Property

        Public Property Line1ForeColor As Color
            Get
                Return m_Line1ForeColor
            End Get
            Set(value As Color)
                m_Line1ForeColor = value
                Invalidate()
            End Set
        End Property

        Public Property Line2ForeColor As Color
            Get
                Return m_Line2ForeColor
            End Get
            Set(value As Color)
                m_Line2ForeColor = value
                Invalidate()
            End Set
        End Property

        Public Property ClickLine1ForeColor As Color
            Get
                Return m_ClickLine1ForeColor
            End Get
            Set(value As Color)
                m_ClickLine1ForeColor = value
                Invalidate()
            End Set
        End Property

        Public Property ClickLine2ForeColor As Color
            Get
                Return m_ClickLine2ForeColor
            End Get
            Set(value As Color)
                m_ClickLine2ForeColor = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The resting background of the tile.</summary>
        Public Property BaseBackColor As Color
            Get
                Return m_BaseBackColor
            End Get
            Set(value As Color)
                m_BaseBackColor = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The background of a selected tile.</summary>
        Public Property ClickBackColor As Color
            Get
                Return m_ClickBackColor
            End Get
            Set(value As Color)
                m_ClickBackColor = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The badge text at the right (a number of unread messages); "" or 0 hides the badge.</summary>
        Public Property Counter As Object
            Get
                Return m_Counter
            End Get
            Set(value As Object)
                Dim s As String = If(value Is Nothing OrElse TypeOf value Is DBNull, "", value.ToString.Trim)
                If s = "0" Then s = ""
                m_Counter = s
                Invalidate()
            End Set
        End Property

        Public Property IsOnline As Boolean
            Get
                Return m_IsOnline
            End Get
            Set(value As Boolean)
                m_IsOnline = value
                Invalidate()
            End Set
        End Property

        Public Property Selected As Boolean
            Get
                Return m_Selected
            End Get
            Set(value As Boolean)
                m_Selected = value
                Invalidate()
            End Set
        End Property

#End Region

#Region "Input"

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            m_Hover = True
            Invalidate()
            MyBase.OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            m_Hover = False
            Invalidate()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            If Not Focused Then Focus()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            Invalidate()
            MyBase.OnGotFocus(e)
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            Invalidate()
            MyBase.OnLostFocus(e)
        End Sub

        ' Enter, Space and the arrows reach the tile's own key events instead of moving the focus.
        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Enter, Keys.Space, Keys.Up, Keys.Down
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        ' Up and Down move the focus to the neighbouring tile.
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled OrElse Parent Is Nothing Then Return
            If e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down Then
                ' Tiles are docked to the top in reverse order: the next tile down has the lower index.
                Dim n As Integer = Parent.Controls.GetChildIndex(Me) + If(e.KeyCode = Keys.Down, -1, 1)
                If n >= 0 AndAlso n < Parent.Controls.Count Then
                    Dim c As Control = Parent.Controls(n)
                    If TypeOf c Is UserTile Then
                        c.Focus()
                        If TypeOf Parent Is ScrollableControl Then DirectCast(Parent, ScrollableControl).ScrollControlIntoView(c)
                    End If
                End If
                e.Handled = True
            End If
        End Sub

#End Region

#Region "Painting"

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim cParent As Color = If(Parent IsNot Nothing, Parent.BackColor, SystemColors.Control)
            If cParent.A < 255 Then cParent = Color.White
            g.Clear(cParent)

            Dim r As New Rectangle(Padding.Left, Padding.Top, Width - Padding.Horizontal, Height - Padding.Vertical)
            If r.Width <= 0 OrElse r.Height <= 0 Then Return

            Dim cBack As Color = If(m_Selected, m_ClickBackColor, m_BaseBackColor)
            If cBack.IsEmpty OrElse cBack.A = 0 Then cBack = cParent
            If m_Hover AndAlso Not m_Selected Then cBack = ControlPaint.Dark(cBack, 0.02!)
            Using br As New SolidBrush(cBack)
                g.FillRectangle(br, r)
            End Using
            If Focused Then
                Using pn As New Pen(ControlPaint.Dark(cBack, 0.1!))
                    pn.DashStyle = DashStyle.Dot
                    g.DrawRectangle(pn, r.X, r.Y, r.Width - 1, r.Height - 1)
                End Using
            End If

            g.SmoothingMode = SmoothingMode.AntiAlias
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit

            ' Initials circle.
            Dim d As Integer = Math.Max(8, Math.Min(r.Height - 10, 36))
            Dim rCircle As New Rectangle(r.X + 8, r.Y + (r.Height - d) \ 2, d, d)
            Using br As New SolidBrush(m_InitialsColour)
                g.FillEllipse(br, rCircle)
            End Using
            Using f As New Font(Font.FontFamily, Math.Max(6.0!, d / 3.2!), FontStyle.Bold)
                TextRenderer.DrawText(g, m_Initials, f, rCircle, ContrastColour(m_InitialsColour),
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.NoPrefix)
            End Using
            ' A small dot on the circle tells an online user.
            If m_IsOnline Then
                Dim rDot As New Rectangle(rCircle.Right - 10, rCircle.Bottom - 10, 10, 10)
                Using br As New SolidBrush(Color.LimeGreen)
                    g.FillEllipse(br, rDot)
                End Using
                Using pn As New Pen(cBack, 2)
                    g.DrawEllipse(pn, rDot)
                End Using
            End If

            ' Counter badge.
            Dim nRight As Integer = r.Right - 6
            If m_Counter <> "" Then
                Using f As New Font(Font.FontFamily, 8.0!, FontStyle.Bold)
                    Dim sz As Size = TextRenderer.MeasureText(g, m_Counter, f)
                    Dim h As Integer = sz.Height + 2
                    Dim w As Integer = Math.Max(h, sz.Width + 6)
                    Dim rBadge As New Rectangle(nRight - w, r.Y + (r.Height - h) \ 2, w, h)
                    Using gp As New GraphicsPath
                        gp.AddArc(rBadge.X, rBadge.Y, h, h, 90, 180)
                        gp.AddArc(rBadge.Right - h, rBadge.Y, h, h, 270, 180)
                        gp.CloseFigure()
                        Using br As New SolidBrush(Color.Crimson)
                            g.FillPath(br, gp)
                        End Using
                    End Using
                    TextRenderer.DrawText(g, m_Counter, f, rBadge, Color.White,
                                          TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.NoPrefix)
                    nRight = rBadge.X - 6
                End Using
            End If

            ' The two lines.
            Dim x As Integer = rCircle.Right + 10
            Dim w2 As Integer = Math.Max(1, nRight - x)
            Dim c1 As Color = If(m_Selected, m_ClickLine1ForeColor, m_Line1ForeColor)
            Dim c2 As Color = If(m_Selected, m_ClickLine2ForeColor, m_Line2ForeColor)
            Dim flags As TextFormatFlags = TextFormatFlags.Left Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix Or TextFormatFlags.NoPadding
            Using f1 As New Font(Font, FontStyle.Bold), f2 As New Font(Font.FontFamily, Math.Max(6.0!, Font.Size - 1.0!))
                Dim h1 As Integer = TextRenderer.MeasureText(g, "Ag", f1, System.Drawing.Size.Empty, flags).Height
                Dim h2 As Integer = If(m_Line2.Text <> "", TextRenderer.MeasureText(g, "Ag", f2, System.Drawing.Size.Empty, flags).Height, 0)
                Dim y As Integer = r.Y + (r.Height - h1 - h2 - If(h2 > 0, 1, 0)) \ 2
                TextRenderer.DrawText(g, m_Line1.Text, f1, New Rectangle(x, y, w2, h1), c1, flags)
                If h2 > 0 Then TextRenderer.DrawText(g, m_Line2.Text, f2, New Rectangle(x, y + h1 + 1, w2, h2), c2, flags)
            End Using
        End Sub

        Private Shared Function ContrastColour(c As Color) As Color
            Return If(c.GetBrightness() > 0.6!, Color.Black, Color.White)
        End Function

#End Region

    End Class

End Namespace
