' Replaces PPControls.FlagElement from the maker's own control library (not available): WORKING REPLACEMENT.
' Written from the program's calls only (cBoard.FlagTask, cBoardFunctions.CreateTaskElement,
' cLoanCarsBoard.CreateLoanCarTaskElement / FlagTask, the task info popups of fBoard and fLoanCarBoard).
'
' One of the two flags a task element carries: slot 1 is the top flag, slot 2 the bottom flag. It holds
' the flag's ID (0 = no flag), colour, label and the time it was set, and draws itself as a coloured band
' along the top or bottom edge of its task with a small pennant at the right end. The program reads and
' writes the values through TaskElement.FlagID/FlagColor/FlagText/FlagDateTime(slot).
Imports System.Drawing
Imports System.Drawing.Drawing2D

Namespace PPControls

    Public Class FlagElement

        Public Const FlagTop As Integer = 1
        Public Const FlagBottom As Integer = 2

        Public Sub New(iPosition As Integer)
            Position = iPosition
        End Sub

        ''' <summary>1 = top flag, 2 = bottom flag.</summary>
        Public Property Position As Integer
        Public Property FlagID As Long
        Public Property FlagColor As Color = Color.Empty
        Public Property FlagText As String = ""
        Public Property FlagDateTime As Date

        ''' <summary>A flag shows when it has an ID or a label.</summary>
        Public ReadOnly Property IsSet As Boolean
            Get
                Return FlagID > 0 OrElse (FlagText IsNot Nothing AndAlso FlagText <> "")
            End Get
        End Property

        Public Sub Clear()
            FlagID = 0
            FlagColor = Color.Empty
            FlagText = ""
            FlagDateTime = Nothing
        End Sub

        ''' <summary>Draws the band and pennant inside rBounds (the task's client rectangle).</summary>
        Public Sub Draw(g As Graphics, rBounds As Rectangle)
            If Not IsSet Then Exit Sub
            Dim c As Color = FlagColor
            If c.IsEmpty OrElse c.A = 0 Then c = Color.Red

            Dim iBand As Integer = Math.Max(2, Math.Min(4, rBounds.Height \ 8))
            Dim iPennant As Integer = Math.Max(6, Math.Min(10, rBounds.Height \ 3))
            Dim y As Integer = If(Position = FlagBottom, rBounds.Bottom - iBand, rBounds.Top)

            Using br As New SolidBrush(c)
                g.FillRectangle(br, rBounds.Left, y, rBounds.Width, iBand)

                ' Pennant: a small triangle hanging from the band at the right end.
                Dim xR As Integer = rBounds.Right - 2
                Dim pts() As Point
                If Position = FlagBottom Then
                    pts = {New Point(xR - iPennant, y), New Point(xR, y), New Point(xR, y - iPennant)}
                Else
                    pts = {New Point(xR - iPennant, y + iBand), New Point(xR, y + iBand), New Point(xR, y + iBand + iPennant)}
                End If
                g.FillPolygon(br, pts)
                Using pen As New Pen(ControlPaintDark(c))
                    g.DrawPolygon(pen, pts)
                End Using
            End Using
        End Sub

        Private Shared Function ControlPaintDark(c As Color) As Color
            Return Color.FromArgb(255, CInt(c.R * 0.6), CInt(c.G * 0.6), CInt(c.B * 0.6))
        End Function

    End Class

End Namespace
