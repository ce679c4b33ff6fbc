' Replaces PPControls.CrossHair from the maker's own control library (not available): WORKING REPLACEMENT.
' The program only imports the type (cLoanCarsBoard: Imports PPControls.CrossHair); what it does here is
' worked out from the board it belongs to.
'
' The board's cross hair: while the mouse (or a dragged task) moves over the day cells, the Board draws a
' dashed line through that moment of the day in every row, and the Header shows the same line with the
' time of day under the pointer (snapped to the drop position while a task is dragged). This class holds
' where it is and draws the header part.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace PPControls

    Public Class CrossHair

        ''' <summary>Whether the cross hair shows.</summary>
        Public Property Visible As Boolean

        ''' <summary>Position in the header's client coordinates.</summary>
        Public Property X As Integer = -1

        ''' <summary>The time of day under the pointer.</summary>
        Public Property Time As TimeSpan

        Public Property LineColor As Color = Color.SteelBlue

        ''' <summary>The time as shown ("9:45").</summary>
        Public ReadOnly Property Text As String
            Get
                Return CInt(Math.Floor(Time.TotalHours)) Mod 24 & ":" & Time.Minutes.ToString("00")
            End Get
        End Property

        ''' <summary>The header area (in header coordinates) the cross hair covers, for repainting.</summary>
        Friend Function Bounds(iHeight As Integer, f As Font) As Rectangle
            Dim w As Integer = TextRenderer.MeasureText("00:00", f).Width + 6
            Return New Rectangle(X - w \ 2 - 2, 0, w + 4, iHeight)
        End Function

        ''' <summary>Draws the line and the time box on a header column whose left edge is at iLeft (header coordinates).</summary>
        Friend Sub Draw(g As Graphics, iLeft As Integer, iHeight As Integer, f As Font)
            If Not Visible OrElse X < 0 Then Exit Sub
            Dim xLine As Integer = X - iLeft
            Using p As New Pen(LineColor) With {.DashStyle = DashStyle.Dash}
                g.DrawLine(p, xLine, 0, xLine, iHeight)
            End Using
            Dim sz As Size = TextRenderer.MeasureText(Text, f)
            Dim r As New Rectangle(xLine - sz.Width \ 2, Math.Max(0, iHeight - sz.Height - 1), sz.Width, sz.Height)
            Using br As New SolidBrush(LineColor)
                g.FillRectangle(br, r)
            End Using
            TextRenderer.DrawText(g, Text, f, r, Color.White, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPadding)
        End Sub

    End Class

End Namespace
