' Replaces PPControls.MetroButton from the maker's own control library (not available): WORKING REPLACEMENT.
' Written from the program's calls only (designer files and code of fMain, fBoard*, fJob*, fTimeLog,
' fSettings, fSplash, fLoanCarBoard ...).
'
' A Button (so DialogResult, AcceptButton/CancelButton, PerformClick and Click work as usual) that paints
' itself flat: a filled shape (BorderShape) with an optional border, an optional icon and the text.
' Worked out from the callers:
' - BaseColor is the resting background; BackColor follows it (the designer sets both alike). An empty
'   BaseColor falls back to BackColor.
' - Hover*/Click*/Focus*/Disabled* colours are used while the mouse is over the button, while it is
'   pressed (and while Selected, e.g. the active tab of a tab strip), while it has the focus and while
'   it is disabled. An empty colour falls back to the resting one; an empty border colour draws no border.
' - DisabledOpacity (percent) fades the whole disabled button into its parent's background.
' - Icon is drawn beside the text (Button.Image when no Icon is set), scaled by IconScaling (percent of
'   the size that fits the button); InvertIconColours draws it with inverted colours (white icons on a
'   light button).
' - Alignment places icon and text: Left from AlignmentOffsetX, Center in the middle, Right ending
'   AlignmentOffsetX from the right edge, Far with the icon at the left and the text at the far side.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Windows.Forms

Namespace PPControls

    Public Class MetroButton
        Inherits Button

        Public Enum AlignmentValues
            Left
            Center
            Right
            Far
        End Enum

        ''' <summary>Rectange is the older spelling of Rectangle; both draw the same plain rectangle.</summary>
        Public Enum BorderShapeValues
            None
            Square
            Rectangle
            Rectange
            Round
            Rounded
            Oblique
        End Enum

        Private Const IconTextGap As Integer = 6

        Private m_Alignment As AlignmentValues = AlignmentValues.Center
        Private m_AlignmentOffsetX As Integer = 8
        Private m_BaseColor As Color = Color.Empty
        Private m_BorderColor As Color = Color.Empty
        Private m_BorderShape As BorderShapeValues = BorderShapeValues.Square
        Private m_BorderSize As Single = 2.0!
        Private m_HoverBackColor, m_HoverForeColor, m_HoverBorderColor As Color
        Private m_ClickBackColor, m_ClickForeColor, m_ClickBorderColor As Color
        Private m_FocusBackColor, m_FocusForeColor, m_FocusBorderColor As Color
        Private m_DisabledBackColor, m_DisabledForeColor, m_DisabledBorderColor As Color
        Private m_DisabledOpacity As Single = 35.0!
        Private m_Icon As Image
        Private m_IconScaling As Integer = 100
        Private m_InvertIconColours As Boolean
        Private m_Selected As Boolean

        Private m_Hover As Boolean
        Private m_Pressed As Boolean

        Public Sub New()
            MyBase.New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
            FlatStyle = FlatStyle.Flat
            FlatAppearance.BorderSize = 0
        End Sub

#Region "Properties"

        Public Property Alignment As AlignmentValues
            Get
                Return m_Alignment
            End Get
            Set(value As AlignmentValues)
                m_Alignment = value
                Invalidate()
            End Set
        End Property

        Public Property AlignmentOffsetX As Integer
            Get
                Return m_AlignmentOffsetX
            End Get
            Set(value As Integer)
                m_AlignmentOffsetX = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The resting background. Setting it sets BackColor too.</summary>
        Public Property BaseColor As Color
            Get
                Return m_BaseColor
            End Get
            Set(value As Color)
                m_BaseColor = value
                If Not value.IsEmpty Then
                    Try
                        MyBase.BackColor = value
                    Catch ex As ArgumentException
                        ' A transparent colour on a control that does not take one: keep it for painting only.
                    End Try
                End If
                Invalidate()
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return m_BorderColor
            End Get
            Set(value As Color)
                m_BorderColor = value
                Invalidate()
            End Set
        End Property

        Public Property BorderShape As BorderShapeValues
            Get
                Return m_BorderShape
            End Get
            Set(value As BorderShapeValues)
                m_BorderShape = value
                Invalidate()
            End Set
        End Property

        Public Property BorderSize As Single
            Get
                Return m_BorderSize
            End Get
            Set(value As Single)
                m_BorderSize = Math.Max(0.0!, value)
                Invalidate()
            End Set
        End Property

        Public Property HoverBackColor As Color
            Get
                Return m_HoverBackColor
            End Get
            Set(value As Color)
                m_HoverBackColor = value
                Invalidate()
            End Set
        End Property

        Public Property HoverForeColor As Color
            Get
                Return m_HoverForeColor
            End Get
            Set(value As Color)
                m_HoverForeColor = value
                Invalidate()
            End Set
        End Property

        Public Property HoverBorderColor As Color
            Get
                Return m_HoverBorderColor
            End Get
            Set(value As Color)
                m_HoverBorderColor = value
                Invalidate()
            End Set
        End Property

        Public Property ClickBackColor As Color
            Get
                Return m_ClickBackColor
            End Get
            Set(value As Color)
                m_ClickBackColor = value
                Invalidate()
            End Set
        End Property

        Public Property ClickForeColor As Color
            Get
                Return m_ClickForeColor
            End Get
            Set(value As Color)
                m_ClickForeColor = value
                Invalidate()
            End Set
        End Property

        Public Property ClickBorderColor As Color
            Get
                Return m_ClickBorderColor
            End Get
            Set(value As Color)
                m_ClickBorderColor = value
                Invalidate()
            End Set
        End Property

        Public Property FocusBackColor As Color
            Get
                Return m_FocusBackColor
            End Get
            Set(value As Color)
                m_FocusBackColor = value
                Invalidate()
            End Set
        End Property

        Public Property FocusForeColor As Color
            Get
                Return m_FocusForeColor
            End Get
            Set(value As Color)
                m_FocusForeColor = value
                Invalidate()
            End Set
        End Property

        Public Property FocusBorderColor As Color
            Get
                Return m_FocusBorderColor
            End Get
            Set(value As Color)
                m_FocusBorderColor = value
                Invalidate()
            End Set
        End Property

        Public Property DisabledBackColor As Color
            Get
                Return m_DisabledBackColor
            End Get
            Set(value As Color)
                m_DisabledBackColor = value
                Invalidate()
            End Set
        End Property

        Public Property DisabledForeColor As Color
            Get
                Return m_DisabledForeColor
            End Get
            Set(value As Color)
                m_DisabledForeColor = value
                Invalidate()
            End Set
        End Property

        Public Property DisabledBorderColor As Color
            Get
                Return m_DisabledBorderColor
            End Get
            Set(value As Color)
                m_DisabledBorderColor = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Percent (0-100) of the disabled button that shows over its parent's background.</summary>
        Public Property DisabledOpacity As Single
            Get
                Return m_DisabledOpacity
            End Get
            Set(value As Single)
                m_DisabledOpacity = Math.Max(0.0!, Math.Min(100.0!, value))
                Invalidate()
            End Set
        End Property

        Public Property Icon As Image
            Get
                Return m_Icon
            End Get
            Set(value As Image)
                m_Icon = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Icon size in percent of the size that fits the button.</summary>
        Public Property IconScaling As Integer
            Get
                Return m_IconScaling
            End Get
            Set(value As Integer)
                m_IconScaling = Math.Max(1, value)
                Invalidate()
            End Set
        End Property

        Public Property InvertIconColours As Boolean
            Get
                Return m_InvertIconColours
            End Get
            Set(value As Boolean)
                m_InvertIconColours = value
                Invalidate()
            End Set
        End Property

        ''' <summary>A selected button (the active tab) is drawn in the Click colours.</summary>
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

#Region "State"

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            m_Hover = True
            Invalidate()
            MyBase.OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            m_Hover = False
            m_Pressed = False
            Invalidate()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnMouseDown(mevent As MouseEventArgs)
            If mevent.Button = MouseButtons.Left Then
                m_Pressed = True
                Invalidate()
            End If
            MyBase.OnMouseDown(mevent)
        End Sub

        Protected Overrides Sub OnMouseUp(mevent As MouseEventArgs)
            m_Pressed = False
            Invalidate()
            MyBase.OnMouseUp(mevent)
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            Invalidate()
            MyBase.OnGotFocus(e)
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            m_Pressed = False
            Invalidate()
            MyBase.OnLostFocus(e)
        End Sub

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            If Not Enabled Then
                m_Hover = False
                m_Pressed = False
            End If
            Invalidate()
            MyBase.OnEnabledChanged(e)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            Invalidate()
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnParentBackColorChanged(e As EventArgs)
            Invalidate()
            MyBase.OnParentBackColorChanged(e)
        End Sub

        Private Shared Function Pick(cState As Color, cRest As Color) As Color
            Return If(cState.IsEmpty, cRest, cState)
        End Function

        ''' <summary>The colours for the current state, before any disabled fading.</summary>
        Private Sub GetStateColours(ByRef cBack As Color, ByRef cFore As Color, ByRef cBorder As Color)
            Dim cRestBack As Color = If(m_BaseColor.IsEmpty, BackColor, m_BaseColor)
            cBack = cRestBack
            cFore = ForeColor
            cBorder = m_BorderColor
            If Not Enabled Then
                cBack = Pick(m_DisabledBackColor, cBack)
                cFore = Pick(m_DisabledForeColor, cFore)
                cBorder = Pick(m_DisabledBorderColor, cBorder)
            ElseIf m_Pressed OrElse m_Selected Then
                cBack = Pick(m_ClickBackColor, cBack)
                cFore = Pick(m_ClickForeColor, cFore)
                cBorder = Pick(m_ClickBorderColor, cBorder)
            ElseIf m_Hover Then
                cBack = Pick(m_HoverBackColor, cBack)
                cFore = Pick(m_HoverForeColor, cFore)
                cBorder = Pick(m_HoverBorderColor, cBorder)
            ElseIf Focused Then
                cBack = Pick(m_FocusBackColor, cBack)
                cFore = Pick(m_FocusForeColor, cFore)
                cBorder = Pick(m_FocusBorderColor, cBorder)
            End If
        End Sub

        ''' <summary>The first opaque background behind the button.</summary>
        Private Function ParentBackColor() As Color
            Dim p As Control = Parent
            While p IsNot Nothing
                If p.BackColor.A = 255 Then Return p.BackColor
                p = p.Parent
            End While
            Return SystemColors.Control
        End Function

        Private Shared Function Fade(c As Color, cUnder As Color, nOpacity As Single) As Color
            If c.IsEmpty OrElse c.A = 0 Then Return c
            Dim a As Single = nOpacity / 100.0!
            Return Color.FromArgb(CInt(c.R * a + cUnder.R * (1 - a)), CInt(c.G * a + cUnder.G * (1 - a)), CInt(c.B * a + cUnder.B * (1 - a)))
        End Function

#End Region

#Region "Painting"

        Private Function ShapePath(r As RectangleF) As GraphicsPath
            Dim gp As New GraphicsPath
            If r.Width <= 0 OrElse r.Height <= 0 Then
                gp.AddRectangle(r)
                Return gp
            End If
            Select Case m_BorderShape
                Case BorderShapeValues.Round, BorderShapeValues.Rounded
                    Dim d As Single
                    If m_BorderShape = BorderShapeValues.Round Then
                        d = Math.Min(r.Width, r.Height)
                    Else
                        d = Math.Min(12.0!, Math.Min(r.Width, r.Height))
                    End If
                    gp.AddArc(r.X, r.Y, d, d, 180, 90)
                    gp.AddArc(r.Right - d, r.Y, d, d, 270, 90)
                    gp.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
                    gp.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
                    gp.CloseFigure()
                Case BorderShapeValues.Oblique
                    Dim s As Single = Math.Min(r.Height / 3.0!, r.Width / 4.0!)
                    gp.AddPolygon(New PointF() {New PointF(r.X + s, r.Y), New PointF(r.Right, r.Y),
                                                New PointF(r.Right - s, r.Bottom), New PointF(r.X, r.Bottom)})
                Case Else
                    gp.AddRectangle(r)
            End Select
            Return gp
        End Function

        Protected Overrides Sub OnPaint(pevent As PaintEventArgs)
            Dim g As Graphics = pevent.Graphics
            Dim cUnder As Color = ParentBackColor()
            Dim cBack, cFore, cBorder As Color
            GetStateColours(cBack, cFore, cBorder)
            Dim nOpacity As Single = 100.0!
            If Not Enabled Then
                nOpacity = m_DisabledOpacity
                cBack = Fade(cBack, cUnder, nOpacity)
                cFore = Fade(cFore, cUnder, nOpacity)
                cBorder = Fade(cBorder, cUnder, nOpacity)
            End If

            g.Clear(cUnder)
            g.SmoothingMode = SmoothingMode.AntiAlias

            Dim bBorder As Boolean = m_BorderShape <> BorderShapeValues.None AndAlso m_BorderSize > 0 AndAlso
                                     Not cBorder.IsEmpty AndAlso cBorder.A > 0
            Dim rOuter As New RectangleF(0, 0, Width - 1, Height - 1)
            Using gp As GraphicsPath = ShapePath(rOuter)
                If cBack.A > 0 Then
                    Using br As New SolidBrush(cBack)
                        g.FillPath(br, gp)
                    End Using
                End If
            End Using
            If bBorder Then
                Dim h As Single = m_BorderSize / 2.0!
                Using gp As GraphicsPath = ShapePath(New RectangleF(h, h, Width - 1 - m_BorderSize, Height - 1 - m_BorderSize))
                    Using pn As New Pen(cBorder, m_BorderSize)
                        g.DrawPath(pn, gp)
                    End Using
                End Using
            End If

            DrawContent(g, cFore, nOpacity)
        End Sub

        Private Sub DrawContent(g As Graphics, cFore As Color, nOpacity As Single)
            Dim oIcon As Image = If(m_Icon, Image)
            Dim sText As String = Text
            Dim flags As TextFormatFlags = TextFormatFlags.NoPadding Or TextFormatFlags.HidePrefix Or TextFormatFlags.NoClipping

            ' Icon size: the icon's own size, shrunk to fit inside the button, then scaled.
            Dim szIcon As Size = System.Drawing.Size.Empty
            If oIcon IsNot Nothing Then
                Dim nFit As Single = Math.Max(1, Height - 8)
                Dim nScale As Single = 1.0!
                If oIcon.Height > nFit Then nScale = nFit / oIcon.Height
                nScale *= m_IconScaling / 100.0!
                szIcon = New Size(Math.Max(1, CInt(oIcon.Width * nScale)), Math.Max(1, CInt(oIcon.Height * nScale)))
            End If
            Dim szText As Size = System.Drawing.Size.Empty
            If Not String.IsNullOrEmpty(sText) Then szText = TextRenderer.MeasureText(g, sText, Font, New Size(Integer.MaxValue, Integer.MaxValue), flags)

            Dim nGap As Integer = If(szIcon.Width > 0 AndAlso szText.Width > 0, IconTextGap, 0)
            Dim nContent As Integer = szIcon.Width + nGap + szText.Width
            ' Rounded ends take room from the content area.
            Dim nInset As Integer = If(m_BorderShape = BorderShapeValues.Round, Math.Max(m_AlignmentOffsetX, Height \ 4), m_AlignmentOffsetX)

            Dim xIcon, xText As Integer
            Select Case m_Alignment
                Case AlignmentValues.Left
                    xIcon = nInset
                Case AlignmentValues.Right
                    xIcon = Width - nInset - nContent
                Case Else
                    xIcon = (Width - nContent) \ 2
            End Select
            If nContent > Width - 2 * nInset Then xIcon = (Width - nContent) \ 2
            xText = xIcon + szIcon.Width + nGap
            If m_Alignment = AlignmentValues.Far AndAlso szIcon.Width > 0 AndAlso szText.Width > 0 AndAlso nContent <= Width - 2 * nInset Then
                xIcon = nInset
                xText = Width - nInset - szText.Width
            End If

            If oIcon IsNot Nothing Then
                Dim rIcon As New Rectangle(xIcon, (Height - szIcon.Height) \ 2, szIcon.Width, szIcon.Height)
                Dim m As New ColorMatrix
                If m_InvertIconColours Then
                    m.Matrix00 = -1 : m.Matrix11 = -1 : m.Matrix22 = -1
                    m.Matrix40 = 1 : m.Matrix41 = 1 : m.Matrix42 = 1
                End If
                m.Matrix33 = nOpacity / 100.0!
                Using ia As New ImageAttributes
                    ia.SetColorMatrix(m)
                    g.InterpolationMode = InterpolationMode.HighQualityBicubic
                    g.DrawImage(oIcon, rIcon, 0, 0, oIcon.Width, oIcon.Height, GraphicsUnit.Pixel, ia)
                End Using
            End If

            If szText.Width > 0 Then
                Dim rText As New Rectangle(xText, (Height - szText.Height) \ 2, szText.Width + 1, szText.Height)
                TextRenderer.DrawText(g, sText, Font, rText, cFore, flags)
            End If
        End Sub

#End Region

    End Class

End Namespace
