''' <summary>
''' One department's gauge on fBoardCapacity: the title on top and, below it, a column filled from
''' the bottom with ProgressImage in the share FillCapacity takes of BaseCapacity. Over 100% the
''' column is full and the figures turn red.
''' </summary>
Public Class CapacityContainer
    Inherits UserControl

    ''' <summary>
    ''' Setting ProgressImage, BaseCapacity or FillCapacity through their properties calls
    ''' RefreshProgress, so the control repaints with the new value.
    ''' </summary>
    Private LocalBaseCapacity As Double
    Private LocalFillCapacity As Double
    Private LocalProgressImage As Image

    Public Property ID As Long
    Public Property Title As String = ""
    Public Property UnitOfMeasurement As String = ""

    Public Sub New()
        ' With UserPaint and AllPaintingInWmPaint, all drawing happens in OnPaint, and double
        ' buffering avoids flicker. ResizeRedraw is needed because the whole layout is computed
        ' from Width and Height.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        BackColor = Color.White
        Font = New Font("Open Sans", 9, FontStyle.Bold)
    End Sub

    Public Property ProgressImage As Image
        Get
            Return LocalProgressImage
        End Get
        Set(value As Image)
            LocalProgressImage = value
            RefreshProgress()
        End Set
    End Property

    Public Property BaseCapacity As Double
        Get
            Return LocalBaseCapacity
        End Get
        Set(value As Double)
            LocalBaseCapacity = value
            RefreshProgress()
        End Set
    End Property

    Public Property FillCapacity As Double
        Get
            Return LocalFillCapacity
        End Get
        Set(value As Double)
            LocalFillCapacity = value
            RefreshProgress()
        End Set
    End Property

    ''' <summary>
    ''' Share of the base capacity that is filled, e.g. 30 of 40 hours gives 0.75. No base gives 0.
    ''' </summary>
    Public ReadOnly Property FillPercent As Double
        Get
            If LocalBaseCapacity <= 0 Then Return 0
            Return LocalFillCapacity / LocalBaseCapacity
        End Get
    End Property

    Public Sub RefreshProgress()
        ' Invalidate only queues a repaint, so several setters in a row end in a single paint.
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)

        Dim g As Graphics = e.Graphics
        ' Layout example: with a line height of 21 and a Height of 200, the figures band starts at
        ' 158. The column then starts at 25 and is 158 - 21 - 8 = 129 high.
        Dim iLineHeight As Integer = CInt(Font.GetHeight(g)) + 4
        Dim rTitle As New Rectangle(0, 0, Width, iLineHeight)
        Dim rFigures As New Rectangle(0, Height - iLineHeight * 2, Width, iLineHeight * 2)
        Dim rColumn As New Rectangle(10, iLineHeight + 4, Width - 21, rFigures.Top - iLineHeight - 8)
        ' The test is strictly greater than 1, so exactly 100% still draws in the normal colours.
        Dim bOver As Boolean = FillPercent > 1

        Using sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter}
            TextRenderer.DrawText(g, Title, Font, rTitle, Color.Black, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)

            ' On a control too small for a column, only the title and the figures are drawn.
            If rColumn.Height > 0 And rColumn.Width > 0 Then
                g.FillRectangle(Brushes.WhiteSmoke, rColumn)

                ' The fill rises from the bottom and stops at the top when over capacity.
                Dim iFill As Integer = CInt(rColumn.Height * Math.Min(Math.Max(FillPercent, 0), 1))
                If iFill > 0 Then
                    Dim rFill As New Rectangle(rColumn.Left, rColumn.Bottom - iFill, rColumn.Width, iFill)
                    If LocalProgressImage IsNot Nothing Then
                        ' The texture tiles from the graphics origin rather than from rFill, so
                        ' the pattern stays fixed as the fill grows.
                        Using tb As New TextureBrush(LocalProgressImage, Drawing2D.WrapMode.Tile)
                            g.FillRectangle(tb, rFill)
                        End Using
                    Else
                        g.FillRectangle(Brushes.LightGreen, rFill)
                    End If
                End If

                ' The border is drawn after the fill so it stays visible on top of it.
                g.DrawRectangle(Pens.Gainsboro, rColumn)

                Using f As New Font(Font.FontFamily, Font.Size + 3, FontStyle.Bold)
                    ' The percentage is not clamped, so 150% shows as 150 even though the column
                    ' is only full.
                    g.DrawString(cConverter.ToDec(FillPercent * 100, 0) & "%", f, IIf(bOver, Brushes.Crimson, Brushes.Black), rColumn, sf)
                End Using
            End If

            g.DrawString(cConverter.ToDec(LocalFillCapacity, 1) & UnitOfMeasurement & " / " & cConverter.ToDec(LocalBaseCapacity, 1) & UnitOfMeasurement,
                         Font, IIf(bOver, Brushes.Crimson, Brushes.DimGray), rFigures, sf)
        End Using
    End Sub

End Class
