' Replaces PPControls.Calendar from the maker's own control library (not available): WORKING REPLACEMENT.
' Written from the program's calls only (the calPicker drop-down date pickers of fBoard and fJobDetails).
'
' A month calendar that pops up under a button or link: a header in the control's BackColor with the
' month and year between previous/next month buttons (MetroButtons; ButtonInvertIconColours inverts
' their arrow icons), the weekday names (Monday first, like the program's other month grids) and six
' weeks of days. Worked out from the callers:
' - SetDate(d) selects d and shows its month. Clicking a day, or Enter/Space on the keyboard, selects it
'   and raises DateSelected(selectedDate); the callers then hide the picker. Arrow keys move the
'   selection, PageUp/PageDown change the month.
' - CurrentDate is the month shown; FirstDate and LastDate are that month's first and last day (the
'   designer sets all three; setting CurrentDate recomputes the other two).
' - CalendarSelectionBackColor is the selected day's background; MultiSelectDates lets clicks toggle
'   several days (each click still raises DateSelected for the day clicked).
' - The control takes the focus (callers call Focus() when they show it) and raises Leave when the
'   focus goes elsewhere (callers hide it then).
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Globalization
Imports System.Windows.Forms

Namespace PPControls

    Public Class Calendar
        Inherits UserControl

        Public Event DateSelected(selectedDate As Date)

        Private Const HeaderHeight As Integer = 32

        Private m_CurrentDate As Date = Date.Today
        Private m_FirstDate As Date
        Private m_LastDate As Date
        Private m_SelectedDate As Date = Date.Today
        Private ReadOnly m_SelectedDates As New List(Of Date)
        Private m_MultiSelectDates As Boolean
        Private m_SelectionBackColor As Color = Color.LightCyan
        Private m_ButtonInvertIconColours As Boolean

        Private ReadOnly butPrev As MetroButton
        Private ReadOnly butNext As MetroButton
        Private ReadOnly grdDays As DayGrid

        Public Sub New()
            MyBase.New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            MyBase.BackColor = Color.FromArgb(0, 180, 20)
            Padding = New Padding(6, 7, 6, 7)

            butPrev = NewNavButton(True)
            butNext = NewNavButton(False)
            grdDays = New DayGrid(Me)
            grdDays.TabIndex = 0
            Controls.Add(grdDays)
            Controls.Add(butPrev)
            Controls.Add(butNext)
            AddHandler butPrev.Click, Sub() ShowMonth(m_CurrentDate.AddMonths(-1))
            AddHandler butNext.Click, Sub() ShowMonth(m_CurrentDate.AddMonths(1))

            Size = New Size(307, 232)
            SetMonthBounds()
            LayoutParts()
        End Sub

        Private Function NewNavButton(bPrevious As Boolean) As MetroButton
            Dim b As New MetroButton
            b.TabStop = False
            b.BorderShape = MetroButton.BorderShapeValues.Round
            b.Alignment = MetroButton.AlignmentValues.Center
            b.Icon = ArrowIcon(bPrevious)
            b.Size = New Size(HeaderHeight - 4, HeaderHeight - 4)
            b.Cursor = Cursors.Hand
            Return b
        End Function

        ''' <summary>A black arrow on a clear ground (drawn inverted, white, when ButtonInvertIconColours is set).</summary>
        Private Shared Function ArrowIcon(bLeft As Boolean) As Image
            Dim bmp As New Bitmap(16, 16)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.SmoothingMode = SmoothingMode.AntiAlias
                g.Clear(Color.Transparent)
                Dim pts() As PointF
                If bLeft Then
                    pts = {New PointF(11, 2), New PointF(4, 8), New PointF(11, 14)}
                Else
                    pts = {New PointF(5, 2), New PointF(12, 8), New PointF(5, 14)}
                End If
                Using pn As New Pen(Color.Black, 2.5!)
                    g.DrawLines(pn, pts)
                End Using
            End Using
            Return bmp
        End Function

#Region "Properties"

        ''' <summary>The month shown (any day in it).</summary>
        Public Property CurrentDate As Date
            Get
                Return m_CurrentDate
            End Get
            Set(value As Date)
                m_CurrentDate = New Date(value.Year, value.Month, 1)
                SetMonthBounds()
                Invalidate()
                grdDays.Invalidate()
            End Set
        End Property

        ''' <summary>The first day of the month shown.</summary>
        Public Property FirstDate As Date
            Get
                Return m_FirstDate
            End Get
            Set(value As Date)
                m_FirstDate = value.Date
            End Set
        End Property

        ''' <summary>The last day of the month shown.</summary>
        Public Property LastDate As Date
            Get
                Return m_LastDate
            End Get
            Set(value As Date)
                m_LastDate = value.Date
            End Set
        End Property

        Public Property MultiSelectDates As Boolean
            Get
                Return m_MultiSelectDates
            End Get
            Set(value As Boolean)
                m_MultiSelectDates = value
                If Not value Then m_SelectedDates.Clear()
                grdDays.Invalidate()
            End Set
        End Property

        Public Property CalendarSelectionBackColor As Color
            Get
                Return m_SelectionBackColor
            End Get
            Set(value As Color)
                m_SelectionBackColor = value
                grdDays.Invalidate()
            End Set
        End Property

        Public Property ButtonInvertIconColours As Boolean
            Get
                Return m_ButtonInvertIconColours
            End Get
            Set(value As Boolean)
                m_ButtonInvertIconColours = value
                butPrev.InvertIconColours = value
                butNext.InvertIconColours = value
            End Set
        End Property

#End Region

        ''' <summary>Selects the date and shows its month.</summary>
        Public Sub SetDate(dtDate As Date)
            m_SelectedDate = dtDate.Date
            m_SelectedDates.Clear()
            If m_MultiSelectDates Then m_SelectedDates.Add(m_SelectedDate)
            CurrentDate = dtDate
        End Sub

        Private Sub SetMonthBounds()
            m_FirstDate = m_CurrentDate
            m_LastDate = m_CurrentDate.AddMonths(1).AddDays(-1)
        End Sub

        Private Sub ShowMonth(dtMonth As Date)
            CurrentDate = dtMonth
            grdDays.Focus()
        End Sub

        ''' <summary>A day was picked with the mouse or the keyboard.</summary>
        Private Sub PickDate(dtDate As Date)
            m_SelectedDate = dtDate.Date
            If m_MultiSelectDates Then
                If m_SelectedDates.Contains(m_SelectedDate) Then
                    m_SelectedDates.Remove(m_SelectedDate)
                Else
                    m_SelectedDates.Add(m_SelectedDate)
                End If
            End If
            If dtDate.Month <> m_CurrentDate.Month OrElse dtDate.Year <> m_CurrentDate.Year Then
                CurrentDate = dtDate
            Else
                grdDays.Invalidate()
            End If
            RaiseEvent DateSelected(m_SelectedDate)
        End Sub

        ''' <summary>Moves the keyboard selection without picking.</summary>
        Private Sub MoveSelection(dtDate As Date)
            m_SelectedDate = dtDate.Date
            If dtDate.Month <> m_CurrentDate.Month OrElse dtDate.Year <> m_CurrentDate.Year Then
                CurrentDate = dtDate
            Else
                grdDays.Invalidate()
            End If
        End Sub

        Private Function IsSelected(dtDate As Date) As Boolean
            If m_MultiSelectDates Then Return m_SelectedDates.Contains(dtDate)
            Return dtDate = m_SelectedDate
        End Function

#Region "Layout and painting"

        Private Sub LayoutParts()
            If butPrev Is Nothing Then Return
            Dim r As New Rectangle(Padding.Left, Padding.Top, Width - Padding.Horizontal, Height - Padding.Vertical)
            butPrev.Location = New Point(r.X, r.Y + 2)
            butNext.Location = New Point(r.Right - butNext.Width, r.Y + 2)
            grdDays.Bounds = New Rectangle(r.X, r.Y + HeaderHeight, r.Width, Math.Max(1, r.Height - HeaderHeight))
            For Each b As MetroButton In {butPrev, butNext}
                b.BaseColor = BackColor
                b.HoverBackColor = ControlPaint.Light(BackColor, 0.3!)
                b.ClickBackColor = ControlPaint.Dark(BackColor, 0.1!)
            Next
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            LayoutParts()
        End Sub

        Protected Overrides Sub OnBackColorChanged(e As EventArgs)
            MyBase.OnBackColorChanged(e)
            LayoutParts()
            Invalidate()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            Invalidate()
            If grdDays IsNot Nothing Then grdDays.Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' Month and year between the buttons.
            Dim r As New Rectangle(butPrev.Right, Padding.Top, butNext.Left - butPrev.Right, HeaderHeight)
            Dim cText As Color = If(BackColor.GetBrightness() > 0.6!, Color.Black, Color.White)
            Using f As New Font(Font, FontStyle.Bold)
                TextRenderer.DrawText(e.Graphics, m_CurrentDate.ToString("MMMM yyyy"), f, r, cText,
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.NoPrefix)
            End Using
        End Sub

#End Region

        ''' <summary>The weekday names and six weeks of days; takes the focus and the keys.</summary>
        Private Class DayGrid
            Inherits Control

            Private ReadOnly m_Owner As Calendar
            Private m_HoverDate As Date = Date.MinValue

            Public Sub New(owner As Calendar)
                MyBase.New()
                m_Owner = owner
                SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                         ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
                BackColor = Color.White
                TabStop = True
                Cursor = Cursors.Hand
            End Sub

            ''' <summary>The Monday that starts the first week row.</summary>
            Private Function GridStart() As Date
                Dim d As Date = m_Owner.m_FirstDate
                Dim nBack As Integer = (CInt(d.DayOfWeek) + 6) Mod 7
                Return d.AddDays(-nBack)
            End Function

            Private Function CellSize() As SizeF
                Return New SizeF(ClientSize.Width / 7.0!, ClientSize.Height / 7.0!)
            End Function

            Private Function DateAt(p As Point) As Date
                Dim sz As SizeF = CellSize()
                If sz.Width <= 0 OrElse sz.Height <= 0 Then Return Date.MinValue
                Dim nCol As Integer = CInt(Math.Floor(p.X / sz.Width))
                Dim nRow As Integer = CInt(Math.Floor(p.Y / sz.Height)) - 1
                If nCol < 0 OrElse nCol > 6 OrElse nRow < 0 OrElse nRow > 5 Then Return Date.MinValue
                Return GridStart().AddDays(nRow * 7 + nCol)
            End Function

            Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
                MyBase.OnMouseMove(e)
                Dim d As Date = DateAt(e.Location)
                If d <> m_HoverDate Then
                    m_HoverDate = d
                    Invalidate()
                End If
            End Sub

            Protected Overrides Sub OnMouseLeave(e As EventArgs)
                MyBase.OnMouseLeave(e)
                m_HoverDate = Date.MinValue
                Invalidate()
            End Sub

            Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
                MyBase.OnMouseDown(e)
                Focus()
            End Sub

            Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
                MyBase.OnMouseClick(e)
                If e.Button <> MouseButtons.Left Then Return
                Dim d As Date = DateAt(e.Location)
                If d <> Date.MinValue Then m_Owner.PickDate(d)
            End Sub

            Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
                Select Case keyData And Keys.KeyCode
                    Case Keys.Left, Keys.Right, Keys.Up, Keys.Down, Keys.Enter, Keys.Space, Keys.PageUp, Keys.PageDown
                        Return True
                End Select
                Return MyBase.IsInputKey(keyData)
            End Function

            Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
                MyBase.OnKeyDown(e)
                If e.Handled Then Return
                Dim d As Date = m_Owner.m_SelectedDate
                Select Case e.KeyCode
                    Case Keys.Left : m_Owner.MoveSelection(d.AddDays(-1))
                    Case Keys.Right : m_Owner.MoveSelection(d.AddDays(1))
                    Case Keys.Up : m_Owner.MoveSelection(d.AddDays(-7))
                    Case Keys.Down : m_Owner.MoveSelection(d.AddDays(7))
                    Case Keys.PageUp : m_Owner.MoveSelection(d.AddMonths(-1))
                    Case Keys.PageDown : m_Owner.MoveSelection(d.AddMonths(1))
                    Case Keys.Enter, Keys.Space : m_Owner.PickDate(d)
                    Case Else : Return
                End Select
                e.Handled = True
            End Sub

            Protected Overrides Sub OnGotFocus(e As EventArgs)
                MyBase.OnGotFocus(e)
                Invalidate()
            End Sub

            Protected Overrides Sub OnLostFocus(e As EventArgs)
                MyBase.OnLostFocus(e)
                Invalidate()
            End Sub

            Protected Overrides Sub OnPaint(e As PaintEventArgs)
                Dim g As Graphics = e.Graphics
                g.Clear(BackColor)
                g.SmoothingMode = SmoothingMode.AntiAlias
                Dim sz As SizeF = CellSize()
                Dim fnt As Font = m_Owner.Font
                Dim flags As TextFormatFlags = TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.NoPrefix
                Dim cFore As Color = m_Owner.ForeColor

                ' Weekday names, Monday first.
                Dim names() As String = CultureInfo.CurrentCulture.DateTimeFormat.AbbreviatedDayNames
                Using fBold As New Font(fnt, FontStyle.Bold)
                    For nCol As Integer = 0 To 6
                        Dim r As Rectangle = Rectangle.Round(New RectangleF(nCol * sz.Width, 0, sz.Width, sz.Height))
                        TextRenderer.DrawText(g, names((nCol + 1) Mod 7), fBold, r, Color.DimGray, flags)
                    Next
                End Using
                Using pn As New Pen(Color.Gainsboro)
                    g.DrawLine(pn, 0, CInt(sz.Height) - 1, ClientSize.Width, CInt(sz.Height) - 1)
                End Using

                Dim dStart As Date = GridStart()
                Using fBold As New Font(fnt, FontStyle.Bold)
                    For n As Integer = 0 To 41
                        Dim d As Date = dStart.AddDays(n)
                        Dim rf As New RectangleF((n Mod 7) * sz.Width, (n \ 7 + 1) * sz.Height, sz.Width, sz.Height)
                        Dim r As Rectangle = Rectangle.Round(rf)
                        r.Inflate(-1, -1)
                        Dim bInMonth As Boolean = d.Month = m_Owner.m_CurrentDate.Month AndAlso d.Year = m_Owner.m_CurrentDate.Year
                        If m_Owner.IsSelected(d) Then
                            Using br As New SolidBrush(m_Owner.m_SelectionBackColor)
                                g.FillRectangle(br, r)
                            End Using
                            If Focused AndAlso d = m_Owner.m_SelectedDate Then
                                Using pn As New Pen(ControlPaint.Dark(m_Owner.m_SelectionBackColor, 0.2!))
                                    g.DrawRectangle(pn, r.X, r.Y, r.Width - 1, r.Height - 1)
                                End Using
                            End If
                        ElseIf d = m_HoverDate Then
                            Using br As New SolidBrush(Color.WhiteSmoke)
                                g.FillRectangle(br, r)
                            End Using
                        End If
                        If d = Date.Today Then
                            Using pn As New Pen(m_Owner.BackColor, 2)
                                g.DrawEllipse(pn, r.X + (r.Width - Math.Min(r.Width, r.Height)) \ 2 + 1, r.Y + (r.Height - Math.Min(r.Width, r.Height)) \ 2 + 1,
                                              Math.Min(r.Width, r.Height) - 3, Math.Min(r.Width, r.Height) - 3)
                            End Using
                        End If
                        TextRenderer.DrawText(g, d.Day.ToString, If(d = Date.Today, fBold, fnt), r, If(bInMonth, cFore, Color.Silver), flags)
                    Next
                End Using
            End Sub
        End Class

    End Class

End Namespace
