' Replaces PPControls.TaskElement from the maker's own control library (not available): WORKING REPLACEMENT.
' Written from the program's calls only (cBoard, cBoardFunctions.CreateTaskElement(Manually), fBoard,
' fBoardDock, fBoardJobs, fBoardJobOverview, cLoanCarsBoard, fLoanCarBoard, fBoardTaskDetails.Designer).
'
' One block of planned work. It sits in a board cell (RowColumn), in a job list cell (JobRowColumn) or
' alone on a form, holds the Board record's values the program reads back (IDs, hours, position, status,
' flags, notes) and paints itself: its task colour (faded, completed hatching, progress), job number and
' second line, notes corner, recording / fast-track / reversed / shrunk marks, the two flags, and the
' selection (Bordered) and job highlight (Bordered2) borders. Its container lays it out (Pos and Hours
' give its place and width in a day). It raises its mouse, key and drag events through the board that
' holds it (Board or JobBoard: Task_MouseDown, Task_MouseUp, ...), starts a drag of itself (data format
' "PPControls.TaskElement") when moved with the left button, and when it accepts drops (AllowDrop) a task
' dropped on it raises Task_TaskDrop; with DragDropDisabled the drop goes to the cell underneath.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace PPControls

    ''' <summary>
    ''' The board (Board or JobBoard) that owns task elements and raises their events.
    ''' </summary>
    Friend Interface ITaskHost
        Sub TaskMouseDown(te As TaskElement, e As MouseEventArgs)
        Sub TaskMouseUp(te As TaskElement, e As MouseEventArgs)
        Sub TaskMouseEnter(te As TaskElement, e As EventArgs)
        Sub TaskMouseLeave(te As TaskElement, e As EventArgs)
        Sub TaskDoubleClick(te As TaskElement, e As EventArgs)
        Sub TaskKeyDown(te As TaskElement, e As KeyEventArgs)
        Sub TaskDragged(te As TaskElement, e As GiveFeedbackEventArgs)
        Sub TaskDrop(oSource As TaskElement, oTarget As TaskElement, e As DragEventArgs)
    End Interface

    Public Class TaskElement
        Inherits Control

        ''' <summary>The drag data format of a dragged task (the program reads this name).</summary>
        Public Const DragFormat As String = "PPControls.TaskElement"

        Private m_AutoRefresh As Boolean = True
        Private m_ActualHours As Decimal
        Private m_BaseColor As Color = Color.Empty
        Private m_BevelRight As Boolean = True
        Private m_Bordered As Boolean
        Private m_Bordered2 As Boolean
        Private m_ClaimableHours As Decimal
        Private m_Completed As Boolean
        Private m_CompletedHours As Decimal
        Private m_DayDate As Date
        Private m_DragDropDisabled As Boolean
        Private m_DragOffsetX As Decimal
        Private m_EntitledHours As Decimal
        Private m_ExpectedHours As Decimal
        Private m_Faded As Boolean
        Private m_FastTrack As Boolean
        Private m_FixedHours As Boolean
        Private m_HiddenHours As Decimal
        Private m_HiddenHoursBefore As Decimal
        Private m_HideFlags As Boolean
        Private m_HideIcons As Boolean
        Private m_HideNotesIndicator As Boolean
        Private m_Highlighted As Boolean
        Private m_Hours As Decimal
        Private m_HoursVisible As Decimal
        Private m_Icon As Image
        Private m_ID As Long
        Private m_Index As Integer
        Private m_Interactive As Boolean = True
        Private m_IsAdministrative As Boolean
        Private m_IsReversed As Boolean
        Private m_IsShrunk As Boolean
        Private m_IsSyncJob As Boolean
        Private m_JobID As Long
        Private m_Notes As String = ""
        Private m_Overhang As Boolean
        Private m_Overrun As Boolean
        Private m_ParentID As Long
        Private m_ParentTaskID As Long
        Private m_Pos As Decimal
        Private m_Rego As String = ""
        Private m_TaskID As Long
        Private m_Text1 As String = ""
        Private m_Text2 As String = ""
        Private m_TimeRecorded As Boolean
        Private m_TimeRecording As Boolean

        Private ReadOnly m_Flags() As FlagElement = {Nothing, New FlagElement(FlagElement.FlagTop), New FlagElement(FlagElement.FlagBottom)}

        Private m_DownPoint As Point
        Private m_DownButton As MouseButtons = MouseButtons.None
        Private m_Dragging As Boolean
        Private m_FlashTimer As Timer
        Private m_FlashCount As Integer

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            Size = New Size(36, 36)
            Padding = New Padding(2)
            Margin = New Padding(0)
        End Sub

#Region "Values"

        Private Sub Changed()
            If m_AutoRefresh Then Invalidate()
        End Sub

        ''' <summary>
        ''' While False, value changes do not repaint; setting it back to True repaints once.
        ''' (The program assigns 0/-1 and False/True.)
        ''' </summary>
        Public Property AutoRefresh As Boolean
            Get
                Return m_AutoRefresh
            End Get
            Set(value As Boolean)
                m_AutoRefresh = value
                If value Then Invalidate()
            End Set
        End Property

        Public Property ID As Long
            Get
                Return m_ID
            End Get
            Set(value As Long)
                m_ID = value
            End Set
        End Property

        ''' <summary>The job the task belongs to.</summary>
        Public Property JobID As Long
            Get
                Return m_JobID
            End Get
            Set(value As Long)
                m_JobID = value
            End Set
        End Property

        ''' <summary>The row (employee or loan car) the task is placed in; set by the cell it is added to.</summary>
        Public Property ParentID As Long
            Get
                Return m_ParentID
            End Get
            Set(value As Long)
                m_ParentID = value
            End Set
        End Property

        ''' <summary>The parent task (Tasks.ID).</summary>
        Public Property ParentTaskID As Long
            Get
                Return m_ParentTaskID
            End Get
            Set(value As Long)
                m_ParentTaskID = value
            End Set
        End Property

        ''' <summary>The sub task (SubTasks.ID); the legend item of the same ID is highlighted for it.</summary>
        Public Property TaskID As Long
            Get
                Return m_TaskID
            End Get
            Set(value As Long)
                m_TaskID = value
            End Set
        End Property

        ''' <summary>Position of the task in its container, counting from 1 (set by the container).</summary>
        Public Property Index As Integer
            Get
                Return m_Index
            End Get
            Set(value As Integer)
                m_Index = value
            End Set
        End Property

        Public Property DayDate As Date
            Get
                Return m_DayDate
            End Get
            Set(value As Date)
                m_DayDate = value
            End Set
        End Property

        ''' <summary>Start of the task as a fraction of its day (0 = start of work, 0.5 = half way).</summary>
        Public Property Pos As Decimal
            Get
                Return m_Pos
            End Get
            Set(value As Decimal)
                m_Pos = value
                RelayoutParent()
            End Set
        End Property

        ''' <summary>Length drawn for the task in its day.</summary>
        Public Property Hours As Decimal
            Get
                Return m_Hours
            End Get
            Set(value As Decimal)
                m_Hours = value
                m_HoursVisible = value
                RelayoutParent()
                Changed()
            End Set
        End Property

        ''' <summary>The hours that fit in the cell (set by the cell's layout; Hours when nothing is cut off).</summary>
        Public Property HoursVisible As Decimal
            Get
                Return m_HoursVisible
            End Get
            Set(value As Decimal)
                m_HoursVisible = value
            End Set
        End Property

        Public Property ActualHours As Decimal
            Get
                Return m_ActualHours
            End Get
            Set(value As Decimal)
                m_ActualHours = value
            End Set
        End Property

        Public Property ExpectedHours As Decimal
            Get
                Return m_ExpectedHours
            End Get
            Set(value As Decimal)
                m_ExpectedHours = value
                Changed()
            End Set
        End Property

        Public Property CompletedHours As Decimal
            Get
                Return m_CompletedHours
            End Get
            Set(value As Decimal)
                m_CompletedHours = value
                Changed()
            End Set
        End Property

        Public Property ClaimableHours As Decimal
            Get
                Return m_ClaimableHours
            End Get
            Set(value As Decimal)
                m_ClaimableHours = value
            End Set
        End Property

        Public Property EntitledHours As Decimal
            Get
                Return m_EntitledHours
            End Get
            Set(value As Decimal)
                m_EntitledHours = value
            End Set
        End Property

        ''' <summary>Hours of the task drawn in other cells (not in this piece).</summary>
        Public Property HiddenHours As Decimal
            Get
                Return m_HiddenHours
            End Get
            Set(value As Decimal)
                m_HiddenHours = value
            End Set
        End Property

        ''' <summary>Hours of the task drawn in earlier cells (the split point of an overhang piece).</summary>
        Public Property HiddenHoursBefore As Decimal
            Get
                Return m_HiddenHoursBefore
            End Get
            Set(value As Decimal)
                m_HiddenHoursBefore = value
            End Set
        End Property

        ''' <summary>Completed share in percent: CompletedHours of ExpectedHours (100 when completed).</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property PercentageCompleted As Decimal
            Get
                If m_Completed Then Return 100
                If m_ExpectedHours <= 0 Then Return 0
                Dim d As Decimal = Math.Round(m_CompletedHours / m_ExpectedHours * 100D, 2)
                Return Math.Max(0D, Math.Min(100D, d))
            End Get
        End Property

        Public Property FixedHours As Boolean
            Get
                Return m_FixedHours
            End Get
            Set(value As Boolean)
                m_FixedHours = value
            End Set
        End Property

        Public Property Completed As Boolean
            Get
                Return m_Completed
            End Get
            Set(value As Boolean)
                m_Completed = value
                Changed()
            End Set
        End Property

        Public Property TimeRecording As Boolean
            Get
                Return m_TimeRecording
            End Get
            Set(value As Boolean)
                m_TimeRecording = value
                Changed()
            End Set
        End Property

        Public Property TimeRecorded As Boolean
            Get
                Return m_TimeRecorded
            End Get
            Set(value As Boolean)
                m_TimeRecorded = value
                Changed()
            End Set
        End Property

        Public Property FastTrack As Boolean
            Get
                Return m_FastTrack
            End Get
            Set(value As Boolean)
                m_FastTrack = value
                Changed()
            End Set
        End Property

        Public Property IsAdministrative As Boolean
            Get
                Return m_IsAdministrative
            End Get
            Set(value As Boolean)
                m_IsAdministrative = value
            End Set
        End Property

        Public Property IsReversed As Boolean
            Get
                Return m_IsReversed
            End Get
            Set(value As Boolean)
                m_IsReversed = value
                Changed()
            End Set
        End Property

        Public Property IsShrunk As Boolean
            Get
                Return m_IsShrunk
            End Get
            Set(value As Boolean)
                m_IsShrunk = value
                Changed()
            End Set
        End Property

        Public Property IsSyncJob As Boolean
            Get
                Return m_IsSyncJob
            End Get
            Set(value As Boolean)
                m_IsSyncJob = value
            End Set
        End Property

        Public Property Text1 As String
            Get
                Return m_Text1
            End Get
            Set(value As String)
                m_Text1 = If(value, "")
                Changed()
            End Set
        End Property

        Public Property Text2 As String
            Get
                Return m_Text2
            End Get
            Set(value As String)
                m_Text2 = If(value, "")
                Changed()
            End Set
        End Property

        Public Property Notes As String
            Get
                Return m_Notes
            End Get
            Set(value As String)
                m_Notes = If(value, "")
                Changed()
            End Set
        End Property

        Public Property Rego As String
            Get
                Return m_Rego
            End Get
            Set(value As String)
                m_Rego = If(value, "")
            End Set
        End Property

        ''' <summary>An image drawn at the top right corner (unless HideIcons).</summary>
        Public Property Icon As Image
            Get
                Return m_Icon
            End Get
            Set(value As Image)
                m_Icon = value
                Changed()
            End Set
        End Property

#End Region

#Region "Appearance"

        ''' <summary>The task colour.</summary>
        Public Property BaseColor As Color
            Get
                Return m_BaseColor
            End Get
            Set(value As Color)
                m_BaseColor = value
                Changed()
            End Set
        End Property

        ''' <summary>False draws a square right edge: the task carries on in the next cell.</summary>
        Public Property BevelRight As Boolean
            Get
                Return m_BevelRight
            End Get
            Set(value As Boolean)
                m_BevelRight = value
                Changed()
            End Set
        End Property

        ''' <summary>Selected: drawn with a thick dark border.</summary>
        Public Property Bordered As Boolean
            Get
                Return m_Bordered
            End Get
            Set(value As Boolean)
                If m_Bordered = value Then Exit Property
                m_Bordered = value
                Changed()
            End Set
        End Property

        ''' <summary>Highlighted as a task of the current job: drawn with a dashed blue border.</summary>
        Public Property Bordered2 As Boolean
            Get
                Return m_Bordered2
            End Get
            Set(value As Boolean)
                If m_Bordered2 = value Then Exit Property
                m_Bordered2 = value
                Changed()
            End Set
        End Property

        ''' <summary>Hidden entries and entries of inactive employees are drawn pale.</summary>
        Public Property Faded As Boolean
            Get
                Return m_Faded
            End Get
            Set(value As Boolean)
                m_Faded = value
                Changed()
            End Set
        End Property

        Public Property Highlighted As Boolean
            Get
                Return m_Highlighted
            End Get
            Set(value As Boolean)
                m_Highlighted = value
                Changed()
            End Set
        End Property

        Public Property HideFlags As Boolean
            Get
                Return m_HideFlags
            End Get
            Set(value As Boolean)
                m_HideFlags = value
                Changed()
            End Set
        End Property

        Public Property HideIcons As Boolean
            Get
                Return m_HideIcons
            End Get
            Set(value As Boolean)
                m_HideIcons = value
                Changed()
            End Set
        End Property

        Public Property HideNotesIndicator As Boolean
            Get
                Return m_HideNotesIndicator
            End Get
            Set(value As Boolean)
                m_HideNotesIndicator = value
                Changed()
            End Set
        End Property

        ''' <summary>A continuation piece of a task that started in an earlier cell (square left edge).</summary>
        Public Property Overhang As Boolean
            Get
                Return m_Overhang
            End Get
            Set(value As Boolean)
                m_Overhang = value
                Changed()
            End Set
        End Property

        ''' <summary>The task runs past the end of its cell (set by the cell's layout).</summary>
        Public Property Overrun As Boolean
            Get
                Return m_Overrun
            End Get
            Set(value As Boolean)
                m_Overrun = value
                Changed()
            End Set
        End Property

#End Region

#Region "Flags"

        Private Function Flag(iPosition As Integer) As FlagElement
            Return m_Flags(If(iPosition >= FlagElement.FlagBottom, FlagElement.FlagBottom, FlagElement.FlagTop))
        End Function

        ''' <summary>Flag ID of slot 1 (top) or 2 (bottom); 0 = no flag.</summary>
        Public Property FlagID(iPosition As Integer) As Long
            Get
                Return Flag(iPosition).FlagID
            End Get
            Set(value As Long)
                Flag(iPosition).FlagID = value
                Changed()
            End Set
        End Property

        Public Property FlagColor(iPosition As Integer) As Color
            Get
                Return Flag(iPosition).FlagColor
            End Get
            Set(value As Color)
                Flag(iPosition).FlagColor = value
                Changed()
            End Set
        End Property

        Public Property FlagText(iPosition As Integer) As String
            Get
                Return Flag(iPosition).FlagText
            End Get
            Set(value As String)
                Flag(iPosition).FlagText = If(value, "")
                Changed()
            End Set
        End Property

        Public Property FlagDateTime(iPosition As Integer) As Date
            Get
                Return Flag(iPosition).FlagDateTime
            End Get
            Set(value As Date)
                Flag(iPosition).FlagDateTime = value
            End Set
        End Property

#End Region

#Region "Drag and drop settings"

        ''' <summary>False: the task can't be dragged (its clicks are still raised).</summary>
        Public Property Interactive As Boolean
            Get
                Return m_Interactive
            End Get
            Set(value As Boolean)
                m_Interactive = value
            End Set
        End Property

        ''' <summary>True: the task is not a drop target; a task dropped on it lands in the cell underneath.</summary>
        Public Property DragDropDisabled As Boolean
            Get
                Return m_DragDropDisabled
            End Get
            Set(value As Boolean)
                m_DragDropDisabled = value
            End Set
        End Property

        ''' <summary>Where inside the task (pixels from its left edge) the current drag was started.</summary>
        Public Property DragOffsetX As Decimal
            Get
                Return m_DragOffsetX
            End Get
            Set(value As Decimal)
                m_DragOffsetX = value
            End Set
        End Property

#End Region

#Region "Methods"

        ''' <summary>Blinks the task a few times to show where it is.</summary>
        Public Sub Flash()
            If m_FlashTimer Is Nothing Then
                m_FlashTimer = New Timer With {.Interval = 160}
                AddHandler m_FlashTimer.Tick, AddressOf FlashTick
            End If
            m_FlashCount = 0
            m_FlashTimer.Start()
        End Sub

        Private Sub FlashTick(sender As Object, e As EventArgs)
            m_FlashCount += 1
            Highlighted = (m_FlashCount Mod 2 = 1)
            If m_FlashCount >= 8 Then
                m_FlashTimer.Stop()
                Highlighted = False
            End If
        End Sub

        Private Sub RelayoutParent()
            If Not m_AutoRefresh Then Exit Sub
            If TypeOf Parent Is RowColumn Then
                DirectCast(Parent, RowColumn).ResizeAll()
            ElseIf TypeOf Parent Is JobRowColumn Then
                DirectCast(Parent, JobRowColumn).ResizeAll()
            End If
        End Sub

        Friend Function FindHost() As ITaskHost
            Dim c As Control = Parent
            While c IsNot Nothing
                If TypeOf c Is ITaskHost Then Return DirectCast(c, ITaskHost)
                c = c.Parent
            End While
            Return Nothing
        End Function

        ''' <summary>The task being dragged in a drag's data, or Nothing.</summary>
        Friend Shared Function DraggedTask(oData As IDataObject) As TaskElement
            If oData Is Nothing Then Return Nothing
            If Not oData.GetDataPresent(DragFormat) Then Return Nothing
            Return TryCast(oData.GetData(DragFormat), TaskElement)
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso m_FlashTimer IsNot Nothing Then
                m_FlashTimer.Dispose()
                m_FlashTimer = Nothing
            End If
            MyBase.Dispose(disposing)
        End Sub

#End Region

#Region "Painting"

        Private Shared Function Blend(c1 As Color, c2 As Color, dAmount As Double) As Color
            Return Color.FromArgb(255,
                                  CInt(c1.R + (CInt(c2.R) - c1.R) * dAmount),
                                  CInt(c1.G + (CInt(c2.G) - c1.G) * dAmount),
                                  CInt(c1.B + (CInt(c2.B) - c1.B) * dAmount))
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim w As Integer = ClientSize.Width
            Dim h As Integer = ClientSize.Height
            If w < 1 OrElse h < 1 Then Exit Sub

            Dim cBack As Color = m_BaseColor
            If cBack.IsEmpty OrElse cBack.A = 0 Then cBack = Color.Silver
            If m_Faded Then cBack = Blend(cBack, Color.White, 0.6)
            If m_Highlighted Then cBack = Blend(cBack, Color.Yellow, 0.65)
            Dim cDark As Color = Blend(cBack, Color.Black, 0.45)
            Dim cLight As Color = Blend(cBack, Color.White, 0.5)
            Dim bDarkBack As Boolean = (cBack.R * 0.299 + cBack.G * 0.587 + cBack.B * 0.114) < 140
            Dim cText As Color = If(bDarkBack, Color.White, Color.Black)
            If m_Faded Then cText = Color.DimGray

            Dim rAll As New Rectangle(0, 0, w, h)
            Using br As New SolidBrush(cBack)
                g.FillRectangle(br, rAll)
            End Using

            ' Completed work is hatched; otherwise the completed share shows as a bar along the bottom.
            If m_Completed Then
                Using hb As New HatchBrush(HatchStyle.WideUpwardDiagonal, Color.FromArgb(90, Color.White), Color.Transparent)
                    g.FillRectangle(hb, rAll)
                End Using
            ElseIf m_ExpectedHours > 0 AndAlso m_CompletedHours > 0 Then
                Dim wDone As Integer = CInt(w * PercentageCompleted / 100D)
                Using br As New SolidBrush(cDark)
                    g.FillRectangle(br, 0, h - 3, wDone, 3)
                End Using
            End If

            ' Bevel: light top/left, dark bottom/right. A continuation (Overhang) has no left bevel and a
            ' task that carries on (BevelRight False) no right bevel.
            Using pL As New Pen(cLight), pD As New Pen(cDark)
                g.DrawLine(pL, 0, 0, w - 1, 0)
                If Not m_Overhang Then g.DrawLine(pL, 0, 0, 0, h - 1)
                g.DrawLine(pD, 0, h - 1, w - 1, h - 1)
                If m_BevelRight Then
                    g.DrawLine(pD, w - 1, 0, w - 1, h - 1)
                Else
                    Using pDash As New Pen(cDark) With {.DashStyle = DashStyle.Dot}
                        g.DrawLine(pDash, w - 1, 0, w - 1, h - 1)
                    End Using
                End If
                If m_Overhang Then
                    Using pDash As New Pen(cDark) With {.DashStyle = DashStyle.Dot}
                        g.DrawLine(pDash, 0, 0, 0, h - 1)
                    End Using
                End If
            End Using

            ' Flags along the top and bottom edges.
            If Not m_HideFlags Then
                m_Flags(1).Draw(g, rAll)
                m_Flags(2).Draw(g, rAll)
            End If

            ' Notes: a folded corner at the top left.
            If Not m_HideNotesIndicator AndAlso m_Notes <> "" AndAlso w > 10 Then
                Dim iC As Integer = Math.Min(8, h \ 3)
                Dim pts() As Point = {New Point(0, 0), New Point(iC, 0), New Point(0, iC)}
                g.FillPolygon(Brushes.White, pts)
                Using p As New Pen(cDark)
                    g.DrawLine(p, iC, 0, 0, iC)
                End Using
            End If

            ' Marks at the top right: recording (red dot), recorded (grey dot), fast track, reversed, shrunk, icon.
            Dim xIcons As Integer = w - Padding.Right - 1
            If Not m_HideIcons Then
                Dim iDot As Integer = Math.Max(5, Math.Min(9, h \ 4))
                Dim yDot As Integer = Padding.Top + 2
                If m_TimeRecording OrElse m_TimeRecorded Then
                    xIcons -= iDot
                    Using br As New SolidBrush(If(m_TimeRecording, Color.Red, Color.DimGray))
                        g.FillEllipse(br, xIcons, yDot, iDot, iDot)
                    End Using
                    g.DrawEllipse(Pens.White, xIcons, yDot, iDot, iDot)
                    xIcons -= 2
                End If
                Using fMark As New Font(Font.FontFamily, Math.Max(5.5F, Math.Min(7.0F, h / 5.0F)), FontStyle.Bold)
                    If m_FastTrack Then xIcons = DrawMark(g, "FT", fMark, Color.Gold, Color.Black, xIcons, yDot)
                    If m_IsReversed Then xIcons = DrawMark(g, "R", fMark, Color.White, Color.Black, xIcons, yDot)
                    If m_IsShrunk Then xIcons = DrawMark(g, "S", fMark, Color.White, Color.DimGray, xIcons, yDot)
                End Using
                If m_Icon IsNot Nothing Then
                    Dim iSz As Integer = Math.Min(16, h - 4)
                    If iSz > 4 Then
                        xIcons -= iSz
                        g.DrawImage(m_Icon, xIcons, yDot, iSz, iSz)
                        xIcons -= 2
                    End If
                End If
            End If

            ' Text: job number (bold) and the second line.
            Dim rText As New Rectangle(Padding.Left + 1, Padding.Top, Math.Max(0, xIcons - Padding.Left - 1), h - Padding.Vertical)
            Dim rText2 As New Rectangle(Padding.Left + 1, Padding.Top, w - Padding.Horizontal - 2, h - Padding.Vertical)
            Dim flags As TextFormatFlags = TextFormatFlags.Left Or TextFormatFlags.NoPrefix Or TextFormatFlags.EndEllipsis Or TextFormatFlags.SingleLine
            Using fBold As New Font(Font, FontStyle.Bold)
                Dim iLine As Integer = fBold.Height
                If m_Text2 <> "" AndAlso h >= iLine * 2 + Padding.Vertical - 2 Then
                    Dim yTop As Integer = Math.Max(Padding.Top, (h - iLine * 2) \ 2)
                    TextRenderer.DrawText(g, m_Text1, fBold, New Rectangle(rText.X, yTop, rText.Width, iLine), cText, flags)
                    TextRenderer.DrawText(g, m_Text2, Font, New Rectangle(rText2.X, yTop + iLine, rText2.Width, iLine), cText, flags)
                ElseIf m_Text1 <> "" AndAlso m_Text1.Trim <> "" Then
                    TextRenderer.DrawText(g, m_Text1, fBold, rText, cText, flags Or TextFormatFlags.VerticalCenter)
                Else
                    TextRenderer.DrawText(g, m_Text2, Font, rText, cText, flags Or TextFormatFlags.VerticalCenter)
                End If
            End Using

            ' Selection and job highlight borders.
            If m_Bordered2 Then
                Using p As New Pen(Color.DodgerBlue, 2) With {.DashStyle = DashStyle.Dash}
                    g.DrawRectangle(p, 1, 1, w - 2, h - 2)
                End Using
            End If
            If m_Bordered Then
                Using p As New Pen(If(bDarkBack, Color.White, Color.Black), 2)
                    g.DrawRectangle(p, 1, 1, w - 2, h - 2)
                End Using
            End If
        End Sub

        Private Shared Function DrawMark(g As Graphics, sText As String, f As Font, cBack As Color, cFore As Color, xRight As Integer, y As Integer) As Integer
            Dim sz As Size = TextRenderer.MeasureText(sText, f, New Size(100, 100), TextFormatFlags.NoPadding)
            Dim r As New Rectangle(xRight - sz.Width - 2, y, sz.Width + 2, sz.Height)
            Using br As New SolidBrush(cBack)
                g.FillRectangle(br, r)
            End Using
            TextRenderer.DrawText(g, sText, f, r, cFore, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPadding)
            Return r.Left - 2
        End Function

#End Region

#Region "Mouse, keys and drag"

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If CanFocus Then Focus()
            m_DownPoint = e.Location
            m_DownButton = e.Button
            Dim host As ITaskHost = FindHost()
            If host IsNot Nothing Then host.TaskMouseDown(Me, e)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If TypeOf Parent Is RowColumn Then DirectCast(Parent, RowColumn).TrackMouse(Left + e.X)
            If m_Dragging OrElse Not m_Interactive Then Exit Sub
            If m_DownButton <> MouseButtons.Left OrElse (e.Button And MouseButtons.Left) = 0 Then Exit Sub
            Dim sz As Size = SystemInformation.DragSize
            If Math.Abs(e.X - m_DownPoint.X) < sz.Width AndAlso Math.Abs(e.Y - m_DownPoint.Y) < sz.Height Then Exit Sub

            m_Dragging = True
            Try
                m_DragOffsetX = m_DownPoint.X
                DoDragDrop(New DataObject(DragFormat, Me), DragDropEffects.Move)
            Finally
                m_Dragging = False
                m_DownButton = MouseButtons.None
            End Try
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            m_DownButton = MouseButtons.None
            Dim host As ITaskHost = FindHost()
            If host IsNot Nothing Then host.TaskMouseUp(Me, e)
        End Sub

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            MyBase.OnMouseEnter(e)
            Dim host As ITaskHost = FindHost()
            If host IsNot Nothing Then host.TaskMouseEnter(Me, e)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            Dim host As ITaskHost = FindHost()
            If host IsNot Nothing Then host.TaskMouseLeave(Me, e)
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            Dim host As ITaskHost = FindHost()
            If host IsNot Nothing Then host.TaskDoubleClick(Me, e)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            Dim host As ITaskHost = FindHost()
            If host IsNot Nothing Then host.TaskKeyDown(Me, e)
        End Sub

        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Enter, Keys.Apps, Keys.Delete
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnGiveFeedback(e As GiveFeedbackEventArgs)
            MyBase.OnGiveFeedback(e)
            Dim host As ITaskHost = FindHost()
            If host IsNot Nothing Then host.TaskDragged(Me, e)
        End Sub

        Protected Overrides Sub OnDragEnter(e As DragEventArgs)
            MyBase.OnDragEnter(e)
            DragOverMe(e)
        End Sub

        Protected Overrides Sub OnDragOver(e As DragEventArgs)
            MyBase.OnDragOver(e)
            DragOverMe(e)
        End Sub

        Private Sub DragOverMe(e As DragEventArgs)
            Dim oSource As TaskElement = DraggedTask(e.Data)
            If oSource Is Nothing Then
                e.Effect = DragDropEffects.None
            ElseIf m_DragDropDisabled Then
                ' Not a target itself: the cell underneath takes the drop.
                If TypeOf Parent Is RowColumn Then
                    DirectCast(Parent, RowColumn).DragOverAt(e)
                Else
                    e.Effect = DragDropEffects.None
                End If
            Else
                e.Effect = DragDropEffects.Move
                If TypeOf Parent Is RowColumn Then DirectCast(Parent, RowColumn).ShowDropMarker(-1)
            End If
        End Sub

        Protected Overrides Sub OnDragLeave(e As EventArgs)
            MyBase.OnDragLeave(e)
            If TypeOf Parent Is RowColumn Then DirectCast(Parent, RowColumn).ShowDropMarker(-1)
        End Sub

        Protected Overrides Sub OnDragDrop(e As DragEventArgs)
            MyBase.OnDragDrop(e)
            Dim oSource As TaskElement = DraggedTask(e.Data)
            If oSource Is Nothing Then Exit Sub
            If m_DragDropDisabled Then
                If TypeOf Parent Is RowColumn Then DirectCast(Parent, RowColumn).DropAt(e)
                Exit Sub
            End If
            If TypeOf Parent Is RowColumn Then DirectCast(Parent, RowColumn).ShowDropMarker(-1)
            Dim host As ITaskHost = FindHost()
            If host IsNot Nothing Then host.TaskDrop(oSource, Me, e)
        End Sub

#End Region

    End Class

End Namespace
