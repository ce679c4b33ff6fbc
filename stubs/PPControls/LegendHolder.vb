' Replaces PPControls.LegendHolder from the maker's own control library (not available): WORKING REPLACEMENT.
' The program only imports the type (cLoanCarsBoard: Imports PPControls.LegendHolder); what it does here
' is worked out from the Legend that uses it (cBoard.RefreshLegend, cLoanCarsBoard.RefreshLegend,
' Legend.HighlightItem from the task hover handlers).
'
' The area of the Legend that holds the colour key: one item per sub task (a colour swatch and its
' label), laid out left to right and wrapped onto further lines. The item of the task under the mouse is
' highlighted (bold label, framed swatch, tinted background). It works out the height its items need for
' a given width (the Legend sizes itself with it).
Imports System.Drawing
Imports System.Windows.Forms

Namespace PPControls

    Public Class LegendHolder
        Inherits Control

        ''' <summary>One colour key entry.</summary>
        Public Class LegendItem
            Public Property ID As Long
            Public Property ItemColor As Color
            Public Property Text As String = ""
            Friend Bounds As Rectangle
        End Class

        Private ReadOnly m_Items As New List(Of LegendItem)
        Private m_HighlightedID As Long
        Private m_SmallMode As Boolean

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public ReadOnly Property Items As List(Of LegendItem)
            Get
                Return New List(Of LegendItem)(m_Items)
            End Get
        End Property

        Public Property SmallMode As Boolean
            Get
                Return m_SmallMode
            End Get
            Set(value As Boolean)
                m_SmallMode = value
                LayoutItems(ClientSize.Width)
                Invalidate()
            End Set
        End Property

        Public Property HighlightedID As Long
            Get
                Return m_HighlightedID
            End Get
            Set(value As Long)
                If m_HighlightedID = value Then Exit Property
                m_HighlightedID = value
                Invalidate()
            End Set
        End Property

        Public Sub AddItem(lID As Long, cColor As Color, sText As String)
            m_Items.Add(New LegendItem With {.ID = lID, .ItemColor = cColor, .Text = If(sText, "")})
            LayoutItems(ClientSize.Width)
            Invalidate()
        End Sub

        Public Sub Clear()
            m_Items.Clear()
            m_HighlightedID = 0
            Invalidate()
        End Sub

        Private ReadOnly Property ItemFont As Font
            Get
                Return Font
            End Get
        End Property

        Private ReadOnly Property LineHeight As Integer
            Get
                Return ItemFont.Height + If(m_SmallMode, 2, 6)
            End Get
        End Property

        ''' <summary>Places the items in lines for the width; returns the height they need.</summary>
        Friend Function LayoutItems(iWidth As Integer) As Integer
            Dim iLine As Integer = LineHeight
            Dim iSwatch As Integer = ItemFont.Height - 4
            Dim x As Integer = 2, y As Integer = 2
            Using fBold As New Font(ItemFont, FontStyle.Bold)
                For Each it As LegendItem In m_Items
                    Dim w As Integer = iSwatch + 4 + TextRenderer.MeasureText(it.Text, fBold).Width + 8
                    If x > 2 AndAlso x + w > iWidth Then
                        x = 2
                        y += iLine
                    End If
                    it.Bounds = New Rectangle(x, y, w, iLine - 2)
                    x += w
                Next
            End Using
            Return If(m_Items.Count = 0, iLine, y + iLine) + 2
        End Function

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            LayoutItems(ClientSize.Width)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Using br As New SolidBrush(BackColor)
                g.FillRectangle(br, ClientRectangle)
            End Using
            Dim iSwatch As Integer = ItemFont.Height - 4
            Using fBold As New Font(ItemFont, FontStyle.Bold)
                For Each it As LegendItem In m_Items
                    Dim bHigh As Boolean = (m_HighlightedID <> 0 AndAlso it.ID = m_HighlightedID)
                    Dim r As Rectangle = it.Bounds
                    If bHigh Then
                        Using br As New SolidBrush(Color.FromArgb(60, it.ItemColor))
                            g.FillRectangle(br, r)
                        End Using
                    End If
                    Dim rSw As New Rectangle(r.X + 2, r.Y + (r.Height - iSwatch) \ 2, iSwatch, iSwatch)
                    Using br As New SolidBrush(If(it.ItemColor.A = 0, Color.Silver, it.ItemColor))
                        g.FillRectangle(br, rSw)
                    End Using
                    g.DrawRectangle(If(bHigh, Pens.Black, Pens.Gray), rSw)
                    Dim rText As New Rectangle(rSw.Right + 4, r.Y, r.Right - rSw.Right - 4, r.Height)
                    TextRenderer.DrawText(g, it.Text, If(bHigh, fBold, ItemFont), rText, ForeColor,
                                          TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix Or TextFormatFlags.SingleLine)
                Next
            End Using
        End Sub

    End Class

End Namespace
