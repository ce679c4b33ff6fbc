' Replaces PPControls.SearchTile from the maker's own control library (not available): WORKING REPLACEMENT.
' Written from the program's calls only (the job search results of the workshop board, cBoard.SearchBoard,
' and of the loan car board, cLoanCarsBoard.SearchBoard).
'
' One search result docked to the top of the results panel: the job number and registration on the
' first line, the customer and the vehicle under it, and at the right the number of board entries of
' the job (TaskCount; HideTaskCount hides it, the loan car board has none). The tile shows
' HighlightBackColour under the mouse and raises TileClicked(SourceTile) when clicked; the boards open
' or highlight the job of SourceTile.ID. Padding is left in the parent's colour (a thin gap between
' tiles).
Imports System.Drawing
Imports System.Windows.Forms

Namespace PPControls

    Public Class SearchTile
        Inherits Control

        Public Event TileClicked(SourceTile As SearchTile)

        Private m_ID As Long
        Private m_JobNum As String = ""
        Private m_Customer As String = ""
        Private m_Rego As String = ""
        Private m_Vehicle As String = ""
        Private m_TaskCount As Integer
        Private m_HideTaskCount As Boolean
        Private m_HighlightBackColour As Color = Color.LightGreen
        Private m_Hover As Boolean

        Public Sub New()
            MyBase.New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
            Cursor = Cursors.Hand
            Size = New Size(220, 54)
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

        Public Property JobNum As String
            Get
                Return m_JobNum
            End Get
            Set(value As String)
                m_JobNum = If(value, "")
                Invalidate()
            End Set
        End Property

        Public Property Customer As String
            Get
                Return m_Customer
            End Get
            Set(value As String)
                m_Customer = If(value, "")
                Invalidate()
            End Set
        End Property

        Public Property Rego As String
            Get
                Return m_Rego
            End Get
            Set(value As String)
                m_Rego = If(value, "")
                Invalidate()
            End Set
        End Property

        Public Property Vehicle As String
            Get
                Return m_Vehicle
            End Get
            Set(value As String)
                m_Vehicle = If(value, "")
                Invalidate()
            End Set
        End Property

        ''' <summary>The number of board entries of the job, shown at the right.</summary>
        Public Property TaskCount As Integer
            Get
                Return m_TaskCount
            End Get
            Set(value As Integer)
                m_TaskCount = value
                Invalidate()
            End Set
        End Property

        Public Property HideTaskCount As Boolean
            Get
                Return m_HideTaskCount
            End Get
            Set(value As Boolean)
                m_HideTaskCount = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The background under the mouse.</summary>
        Public Property HighlightBackColour As Color
            Get
                Return m_HighlightBackColour
            End Get
            Set(value As Color)
                m_HighlightBackColour = value
                Invalidate()
            End Set
        End Property

#End Region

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

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            RaiseEvent TileClicked(Me)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim cParent As Color = If(Parent IsNot Nothing, Parent.BackColor, SystemColors.Control)
            If cParent.A < 255 Then cParent = Color.White
            g.Clear(cParent)

            Dim r As New Rectangle(Padding.Left, Padding.Top, Width - Padding.Horizontal, Height - Padding.Vertical)
            If r.Width <= 0 OrElse r.Height <= 0 Then Return
            Using br As New SolidBrush(If(m_Hover AndAlso Not m_HighlightBackColour.IsEmpty, m_HighlightBackColour, BackColor))
                g.FillRectangle(br, r)
            End Using

            Dim flags As TextFormatFlags = TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix Or TextFormatFlags.NoPadding
            Dim nRight As Integer = r.Right - 6

            ' Task count at the right.
            If Not m_HideTaskCount Then
                Using f As New Font(Font.FontFamily, Font.Size + 3.0!, FontStyle.Bold)
                    Dim s As String = m_TaskCount.ToString
                    Dim w As Integer = TextRenderer.MeasureText(g, s, f).Width
                    Dim rCount As New Rectangle(nRight - w, r.Y, w, r.Height)
                    TextRenderer.DrawText(g, s, f, rCount, If(m_TaskCount > 0, Color.SeaGreen, Color.DarkGray),
                                          flags Or TextFormatFlags.VerticalCenter Or TextFormatFlags.Right)
                    nRight = rCount.X - 6
                End Using
            End If

            Dim x As Integer = r.X + 6
            Dim w2 As Integer = Math.Max(1, nRight - x)
            Using fBold As New Font(Font, FontStyle.Bold), fSmall As New Font(Font.FontFamily, Math.Max(6.0!, Font.Size - 0.5!))
                Dim h1 As Integer = TextRenderer.MeasureText(g, "Ag", fBold).Height
                Dim h2 As Integer = TextRenderer.MeasureText(g, "Ag", fSmall).Height
                Dim y As Integer = r.Y + Math.Max(0, (r.Height - h1 - 2 * h2) \ 2)
                ' Job number, and the registration after it.
                Dim wJob As Integer = Math.Min(w2, TextRenderer.MeasureText(g, m_JobNum, fBold, System.Drawing.Size.Empty, flags).Width)
                TextRenderer.DrawText(g, m_JobNum, fBold, New Rectangle(x, y, wJob, h1), ForeColor, flags)
                If m_Rego <> "" AndAlso wJob + 10 < w2 Then
                    TextRenderer.DrawText(g, m_Rego, Font, New Rectangle(x + wJob + 10, y, w2 - wJob - 10, h1), Color.SteelBlue, flags Or TextFormatFlags.VerticalCenter)
                End If
                TextRenderer.DrawText(g, m_Customer, fSmall, New Rectangle(x, y + h1, w2, h2), ForeColor, flags)
                TextRenderer.DrawText(g, m_Vehicle.Trim, fSmall, New Rectangle(x, y + h1 + h2, w2, h2), Color.DimGray, flags)
            End Using
        End Sub

    End Class

End Namespace
