' Replaces PPControls.RowColumn from the maker's own control library (not available): WORKING REPLACEMENT.
' Written from the program's calls only (cBoard.RefreshRowColumn / RefreshTasks / ValidDrop / Remove...,
' cLoanCarsBoard.RefreshRows / RefreshRowColumn, fBoard drop handlers, fLoanCarBoard).
'
' One day cell of a board row (an employee's or loan car's day). Board.SetColumns makes them from the
' header's columns: DayDate, the working Hours of that day for the row, its StartTime, and BlockDay when
' the row is on leave. It holds its TaskElements and lays them out by time: a task starts at Pos (a
' fraction of the day) and is Hours long; what runs past the end of the day is cut off (the task's
' Overrun, HoursVisible) and counts as OverhangHours; tasks that overlap are stacked in lanes. It paints
' the day's background (alternating colours, hour lines, leave / non-working / shaded days, today's
' time line when the board shows it, the board's cross hair and the drop marker), raises the board's
' Row_MouseDown/Row_MouseUp, and takes dropped tasks: Row_TaskDrop(task, this cell, position) with the
' position snapped to the board's DraggablePartsPerHour.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace PPControls

    Public Class RowColumn
        Inherits Control

        Private ReadOnly m_Tasks As New List(Of TaskElement)
        Private m_DayDate As Date
        Private m_ParentID As Long
        Private m_Index As Integer
        Private m_Hours As Decimal
        Private m_StartTime As TimeSpan = New TimeSpan(8, 0, 0)
        Private m_BlockDay As Boolean
        Private m_BlockReason As String = ""
        Private m_ShadeEntireDay As Boolean
        Private m_DragDropDisabled As Boolean
        Private m_DropMarkerX As Integer = -1

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
        End Sub

#Region "Values"

        Public Property DayDate As Date
            Get
                Return m_DayDate
            End Get
            Set(value As Date)
                m_DayDate = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The ID of the row (employee or loan car) the cell belongs to.</summary>
        Public Property ParentID As Long
            Get
                Return m_ParentID
            End Get
            Set(value As Long)
                m_ParentID = value
            End Set
        End Property

        ''' <summary>Position of the cell in its row, counting from 1.</summary>
        Public Property Index As Integer
            Get
                Return m_Index
            End Get
            Set(value As Integer)
                m_Index = value
            End Set
        End Property

        ''' <summary>Working hours of the day for the row (0 = not a working day).</summary>
        Public Property Hours As Decimal
            Get
                Return m_Hours
            End Get
            Set(value As Decimal)
                m_Hours = value
                ResizeAll()
                Invalidate()
            End Set
        End Property

        ''' <summary>Start of work of the day (the left edge of the cell).</summary>
        Public Property StartTime As TimeSpan
            Get
                Return m_StartTime
            End Get
            Set(value As TimeSpan)
                m_StartTime = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The row is absent on this day (leave): the day is drawn blocked.</summary>
        Public Property BlockDay As Boolean
            Get
                Return m_BlockDay
            End Get
            Set(value As Boolean)
                m_BlockDay = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Why the day is blocked (written across the blocked day).</summary>
        Public Property BlockReason As String
            Get
                Return m_BlockReason
            End Get
            Set(value As String)
                m_BlockReason = If(value, "")
                Invalidate()
            End Set
        End Property

        ''' <summary>Shades the whole day (a day nothing should be dragged onto).</summary>
        Public Property ShadeEntireDay As Boolean
            Get
                Return m_ShadeEntireDay
            End Get
            Set(value As Boolean)
                m_ShadeEntireDay = value
                Invalidate()
            End Set
        End Property

        ''' <summary>True: tasks can't be dropped on this day.</summary>
        Public Property DragDropDisabled As Boolean
            Get
                Return m_DragDropDisabled
            End Get
            Set(value As Boolean)
                m_DragDropDisabled = value
            End Set
        End Property

        ''' <summary>The hours the layout spreads across the cell's width (8 for a day without hours).</summary>
        Friend ReadOnly Property LayoutHours As Decimal
            Get
                Return If(m_Hours > 0, m_Hours, 8D)
            End Get
        End Property

#End Region

#Region "Tasks"

        ''' <summary>The cell's tasks in the order they were added (a copy: safe to change the cell while looping).</summary>
        Public ReadOnly Property Tasks As List(Of TaskElement)
            Get
                Return New List(Of TaskElement)(m_Tasks)
            End Get
        End Property

        Public ReadOnly Property TaskCount As Integer
            Get
                Return m_Tasks.Count
            End Get
        End Property

        ''' <summary>The task at position iIndex, counting from 1.</summary>
        Public Function Task(iIndex As Integer) As TaskElement
            If iIndex < 1 OrElse iIndex > m_Tasks.Count Then Return Nothing
            Return m_Tasks(iIndex - 1)
        End Function

        Public Function TaskByID(lID As Long) As TaskElement
            For Each te As TaskElement In m_Tasks
                If te.ID = lID Then Return te
            Next
            Return Nothing
        End Function

        ''' <summary>Hours of the day taken by the tasks (the parts inside this cell).</summary>
        Public ReadOnly Property UsedHours As Decimal
            Get
                Dim dH As Decimal = LayoutHours
                Dim dUsed As Decimal = 0
                For Each te As TaskElement In m_Tasks
                    Dim dStart As Decimal = Math.Max(0D, te.Pos) * dH
                    dUsed += Math.Max(0D, Math.Min(dStart + Math.Max(0D, te.Hours), dH) - dStart)
                Next
                Return dUsed
            End Get
        End Property

        ''' <summary>Hours by which the latest-ending task runs past the end of the day (0 when none does).</summary>
        Public ReadOnly Property OverhangHours As Decimal
            Get
                Dim dH As Decimal = LayoutHours
                Dim dEnd As Decimal = 0
                For Each te As TaskElement In m_Tasks
                    dEnd = Math.Max(dEnd, Math.Max(0D, te.Pos) * dH + Math.Max(0D, te.Hours))
                Next
                Return Math.Max(0D, dEnd - dH)
            End Get
        End Property

        Public Sub AddTask(oTaskElement As TaskElement)
            If oTaskElement Is Nothing Then Exit Sub
            If oTaskElement.Parent IsNot Nothing Then oTaskElement.Parent.Controls.Remove(oTaskElement)
            oTaskElement.ParentID = m_ParentID
            m_Tasks.Add(oTaskElement)
            oTaskElement.Index = m_Tasks.Count
            Controls.Add(oTaskElement)
            ResizeAll()
        End Sub

        Friend Sub RemoveTaskByID(lID As Long)
            Dim bRemoved As Boolean = False
            For i As Integer = m_Tasks.Count - 1 To 0 Step -1
                If m_Tasks(i).ID = lID Then
                    Dim te As TaskElement = m_Tasks(i)
                    m_Tasks.RemoveAt(i)
                    Controls.Remove(te)
                    te.Dispose()
                    bRemoved = True
                End If
            Next
            If bRemoved Then
                Renumber()
                ResizeAll()
            End If
        End Sub

        ''' <summary>Removes and disposes all tasks.</summary>
        Public Sub ClearAll()
            SuspendLayout()
            For Each te As TaskElement In m_Tasks
                Controls.Remove(te)
                te.Dispose()
            Next
            m_Tasks.Clear()
            ResumeLayout(False)
            Invalidate()
        End Sub

        Private Sub Renumber()
            For i As Integer = 0 To m_Tasks.Count - 1
                m_Tasks(i).Index = i + 1
            Next
        End Sub

        ''' <summary>
        ''' Places every task by time: x from Pos, width from Hours (cut at the end of the day), and
        ''' overlapping tasks in separate lanes of the cell's height.
        ''' </summary>
        Public Sub ResizeAll()
            If m_Tasks.Count = 0 Then Exit Sub
            Dim dH As Decimal = LayoutHours
            Dim w As Integer = ClientSize.Width
            Dim h As Integer = ClientSize.Height
            Const iPad As Integer = 2

            Dim lst As New List(Of TaskElement)(m_Tasks)
            lst.Sort(Function(a, b)
                         Dim c As Integer = a.Pos.CompareTo(b.Pos)
                         If c = 0 Then c = a.Index.CompareTo(b.Index)
                         Return c
                     End Function)

            Dim laneEnds As New List(Of Decimal)
            Dim laneOf As New Dictionary(Of TaskElement, Integer)
            For Each te As TaskElement In lst
                Dim dStart As Decimal = Math.Min(Math.Max(0D, te.Pos), 1D) * dH
                Dim dEnd As Decimal = dStart + Math.Max(0D, te.Hours)
                Dim iLane As Integer = -1
                For i As Integer = 0 To laneEnds.Count - 1
                    If laneEnds(i) <= dStart + 0.0001D Then
                        iLane = i
                        Exit For
                    End If
                Next
                If iLane < 0 Then
                    laneEnds.Add(dEnd)
                    iLane = laneEnds.Count - 1
                Else
                    laneEnds(iLane) = dEnd
                End If
                laneOf(te) = iLane

                te.HoursVisible = Math.Max(0D, Math.Min(dEnd, dH) - dStart)
                Dim bOverrun As Boolean = dEnd > dH + 0.001D
                If te.Overrun <> bOverrun Then te.Overrun = bOverrun
                If bOverrun AndAlso te.BevelRight Then te.BevelRight = False
            Next

            Dim iLanes As Integer = Math.Max(1, laneEnds.Count)
            Dim dLaneH As Double = Math.Max(4, (h - iPad * 2)) / iLanes
            For Each te As TaskElement In lst
                Dim dStart As Decimal = Math.Min(Math.Max(0D, te.Pos), 1D) * dH
                Dim dEnd As Decimal = Math.Min(dStart + Math.Max(0D, te.Hours), dH)
                Dim x1 As Integer = CInt(Math.Round(dStart / dH * w))
                Dim x2 As Integer = CInt(Math.Round(dEnd / dH * w))
                Dim iLane As Integer = laneOf(te)
                Dim y As Integer = iPad + CInt(Math.Floor(iLane * dLaneH))
                Dim th As Integer = Math.Max(3, CInt(Math.Floor(dLaneH)) - 1)
                te.SetBounds(x1, y, Math.Max(4, x2 - x1), th)
            Next
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            ResizeAll()
        End Sub

#End Region

#Region "Owner"

        Friend ReadOnly Property OwnerRow As Row
            Get
                Return TryCast(Parent, Row)
            End Get
        End Property

        Friend ReadOnly Property OwnerBoard As Board
            Get
                Dim c As Control = Parent
                While c IsNot Nothing
                    If TypeOf c Is Board Then Return DirectCast(c, Board)
                    c = c.Parent
                End While
                Return Nothing
            End Get
        End Property

        ''' <summary>The time of day at x (pixels from the cell's left edge).</summary>
        Friend Function TimeAt(x As Integer) As TimeSpan
            Dim w As Integer = Math.Max(1, ClientSize.Width)
            Dim dHours As Double = Math.Max(0, Math.Min(1, x / w)) * CDbl(LayoutHours)
            Return m_StartTime.Add(TimeSpan.FromHours(dHours))
        End Function

#End Region

#Region "Painting"

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim w As Integer = ClientSize.Width
            Dim h As Integer = ClientSize.Height
            Dim oBoard As Board = OwnerBoard
            Dim oRow As Row = OwnerRow

            ' Background: the row's own column colours when it has them, otherwise the board's.
            Dim c1 As Color = Color.White, c2 As Color = Color.White
            If oRow IsNot Nothing AndAlso oRow.ColumnColor1.A > 0 Then
                c1 = oRow.ColumnColor1
                c2 = If(oRow.ColumnColor2.A > 0, oRow.ColumnColor2, c1)
            ElseIf oBoard IsNot Nothing Then
                c1 = oBoard.ColumnColor1
                c2 = oBoard.ColumnColor2
            End If
            Dim cBack As Color = If(m_Index Mod 2 = 1, c1, c2)
            If m_Hours <= 0 Then cBack = Color.FromArgb(232, 232, 232)
            Using br As New SolidBrush(cBack)
                g.FillRectangle(br, ClientRectangle)
            End Using

            ' Hour lines.
            Dim dH As Decimal = LayoutHours
            If w / dH >= 6 Then
                Using p As New Pen(Color.FromArgb(30, 0, 0, 0)) With {.DashStyle = DashStyle.Dot}
                    For i As Integer = 1 To CInt(Math.Ceiling(dH)) - 1
                        Dim x As Integer = CInt(i / dH * w)
                        g.DrawLine(p, x, 0, x, h)
                    Next
                End Using
            End If

            ' Leave, shaded days.
            If m_BlockDay OrElse m_ShadeEntireDay Then
                Using hb As New HatchBrush(HatchStyle.BackwardDiagonal, Color.FromArgb(60, Color.Gray), Color.FromArgb(40, Color.Gray))
                    g.FillRectangle(hb, ClientRectangle)
                End Using
                If m_BlockDay AndAlso m_BlockReason <> "" Then
                    TextRenderer.DrawText(g, m_BlockReason, Font, ClientRectangle, Color.DimGray,
                                          TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix)
                End If
            End If

            ' Today's time line.
            If oBoard IsNot Nothing AndAlso oBoard.ShowTimeline AndAlso m_DayDate.Date = Date.Today Then
                Dim dNow As Double = (Date.Now.TimeOfDay - m_StartTime).TotalHours
                If dNow >= 0 AndAlso dNow <= CDbl(dH) Then
                    Dim x As Integer = CInt(dNow / CDbl(dH) * w)
                    Using p As New Pen(Color.Red, 2)
                        g.DrawLine(p, x, 0, x, h)
                    End Using
                End If
            End If

            ' The board's cross hair.
            If oBoard IsNot Nothing AndAlso oBoard.CrossHairColumnIndex = m_Index AndAlso oBoard.CrossHairX >= 0 Then
                Using p As New Pen(Color.FromArgb(160, Color.SteelBlue)) With {.DashStyle = DashStyle.Dash}
                    g.DrawLine(p, oBoard.CrossHairX, 0, oBoard.CrossHairX, h)
                End Using
            End If

            ' Where a dragged task would land.
            If m_DropMarkerX >= 0 Then
                Using p As New Pen(Color.Black, 2)
                    g.DrawLine(p, m_DropMarkerX, 0, m_DropMarkerX, h)
                End Using
            End If

            ' Day separator.
            g.DrawLine(Pens.LightGray, 0, 0, 0, h)
        End Sub

        Friend Sub ShowDropMarker(x As Integer)
            If x = m_DropMarkerX Then Exit Sub
            m_DropMarkerX = x
            Invalidate()
        End Sub

        ''' <summary>Repaints the strip around x (the cross hair moved).</summary>
        Friend Sub InvalidateStrip(x As Integer)
            If x < 0 Then Exit Sub
            Invalidate(New Rectangle(x - 2, 0, 5, ClientSize.Height))
        End Sub

#End Region

#Region "Mouse and drops"

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Dim oBoard As Board = OwnerBoard
            If oBoard IsNot Nothing Then oBoard.RaiseRowMouseDown(OwnerRow, Me, e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Dim oBoard As Board = OwnerBoard
            If oBoard IsNot Nothing Then oBoard.RaiseRowMouseUp(OwnerRow, Me, e)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            TrackMouse(e.X)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            Dim oBoard As Board = OwnerBoard
            If oBoard IsNot Nothing Then oBoard.HideCrossHair()
        End Sub

        ''' <summary>Moves the board's cross hair to x (pixels from the cell's left edge).</summary>
        Friend Sub TrackMouse(x As Integer)
            Dim oBoard As Board = OwnerBoard
            If oBoard IsNot Nothing Then oBoard.TrackCrossHair(Me, x)
        End Sub

        ''' <summary>
        ''' The start position (fraction of the day) for oSource dropped at x: the task's left edge
        ''' lands where it was held, snapped to the board's parts per hour.
        ''' </summary>
        Friend Function DropPosition(x As Integer, oSource As TaskElement) As Decimal
            Dim w As Integer = Math.Max(1, ClientSize.Width)
            Dim dH As Decimal = LayoutHours
            Dim xLeft As Integer = x
            If oSource IsNot Nothing AndAlso TypeOf oSource.Parent Is RowColumn Then xLeft -= CInt(oSource.DragOffsetX)
            Dim dPos As Decimal = Math.Max(0D, Math.Min(1D, CDec(xLeft) / w))

            Dim iParts As Integer = 4
            Dim oBoard As Board = OwnerBoard
            If oBoard IsNot Nothing Then iParts = If(oBoard.DragDropHourly, 1, Math.Max(1, oBoard.DraggablePartsPerHour))
            Dim dStep As Decimal = 1D / iParts
            Dim dHours As Decimal = Math.Round(dPos * dH / dStep, MidpointRounding.AwayFromZero) * dStep
            If dHours >= dH Then dHours = Math.Max(0D, dH - dStep)
            Return Math.Round(dHours / dH, 4)
        End Function

        Private Function AcceptsDrop(oSource As TaskElement) As Boolean
            Return oSource IsNot Nothing AndAlso Not m_DragDropDisabled AndAlso AllowDrop
        End Function

        Protected Overrides Sub OnDragEnter(e As DragEventArgs)
            MyBase.OnDragEnter(e)
            DragOverAt(e)
        End Sub

        Protected Overrides Sub OnDragOver(e As DragEventArgs)
            MyBase.OnDragOver(e)
            DragOverAt(e)
        End Sub

        Protected Overrides Sub OnDragLeave(e As EventArgs)
            MyBase.OnDragLeave(e)
            ShowDropMarker(-1)
        End Sub

        Protected Overrides Sub OnDragDrop(e As DragEventArgs)
            MyBase.OnDragDrop(e)
            DropAt(e)
        End Sub

        ''' <summary>Drag feedback for a drag over the cell (or over a task that passes drops through).</summary>
        Friend Sub DragOverAt(e As DragEventArgs)
            Dim oSource As TaskElement = TaskElement.DraggedTask(e.Data)
            If Not AcceptsDrop(oSource) Then
                e.Effect = DragDropEffects.None
                ShowDropMarker(-1)
                Exit Sub
            End If
            e.Effect = DragDropEffects.Move
            Dim pt As Point = PointToClient(New Point(e.X, e.Y))
            Dim x As Integer = CInt(DropPosition(pt.X, oSource) * ClientSize.Width)
            ShowDropMarker(x)
            TrackMouse(x)
        End Sub

        ''' <summary>A task dropped on the cell: raises the board's Row_TaskDrop with the drop position.</summary>
        Friend Sub DropAt(e As DragEventArgs)
            ShowDropMarker(-1)
            Dim oSource As TaskElement = TaskElement.DraggedTask(e.Data)
            If Not AcceptsDrop(oSource) Then Exit Sub
            Dim pt As Point = PointToClient(New Point(e.X, e.Y))
            Dim dPos As Decimal = DropPosition(pt.X, oSource)
            Dim oBoard As Board = OwnerBoard
            If oBoard IsNot Nothing Then
                oBoard.HideCrossHair()
                oBoard.RaiseRowTaskDrop(oSource, Me, dPos)
            End If
        End Sub

#End Region

    End Class

End Namespace
