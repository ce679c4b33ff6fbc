' Replaces PPControls.Board from the maker's own control library (not available): WORKING REPLACEMENT.
' Written from the program's calls only (cBoard, cBoardFunctions, fBoard, fBoard.InitializeComponent.Designer,
' cLoanCarsBoard, fLoanCarBoard(.Designer), fBoardEmployeeStats, fTimeClock).
'
' The planning board: rows (employees or loan cars, Row) by columns (days, RowColumn) with the task
' elements in the cells. The program adds the rows (AddRow), makes their day cells from the header's
' columns (SetColumns: working hours per employee and day, leave days) and fills the cells; ResizeAll
' lays everything out: rows stacked in RowPanel (AutoSizeRows shares the height between them, none lower
' than DefaultRowHeight; otherwise DefaultRowHeight), a title area at the left and the day cells under
' the header's columns (the linked ParentHeader is given the same column positions; ShrinkToFit False
' keeps days at least MinimumColumnWidth wide and scrolls sideways with the header following). The board finds rows, cells
' and tasks (RowByID, ColumnByName, GetTasksByID, RemoveTaskByID), keeps a cross hair under the mouse
' (a line through the rows and the time in the header), shows today's time line (ShowTimeline) and
' raises the events of its rows, cells and tasks with the signatures the forms handle.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace PPControls

    ''' <summary>The scrolling panel that stacks the board's rows.</summary>
    Public Class BoardRowPanel
        Inherits Panel

        Friend Owner As Board

        Public Sub New()
            AutoScroll = True
            DoubleBuffered = True
        End Sub

        ''' <summary>Moves oRow to position iIndex (counting from 0) among the rows.</summary>
        Public Sub SetRow(oRow As Row, iIndex As Integer)
            If Owner IsNot Nothing Then Owner.MoveRow(oRow, iIndex)
        End Sub
    End Class

    Public Class Board
        Inherits UserControl
        Implements ITaskHost

        Public Event Row_MouseDown(SourceRow As Row, SourceRowColumn As RowColumn, e As MouseEventArgs)
        Public Event Row_MouseUp(SourceRow As Row, SourceRowColumn As RowColumn, e As MouseEventArgs)
        Public Event Row_TaskDrop(SourceTaskElement As TaskElement, TargetRowColumn As RowColumn, DroppedPos As Decimal)
        Public Event Row_RowDrop(SourceRow As Row, TargetRow As Row, DroppedPart As Byte)
        Public Event RowTitle_MouseDown(SourceRow As Row, e As MouseEventArgs)
        Public Event RowTitle_MouseUp(SourceRow As Row, e As MouseEventArgs)
        Public Event RowTitle_DoubleClick(SourceRow As Row, e As EventArgs)
        Public Event Task_MouseDown(SourceTaskElement As TaskElement, e As MouseEventArgs)
        Public Event Task_MouseUp(SourceTaskElement As TaskElement, e As MouseEventArgs)
        Public Event Task_MouseEnter(SourceTaskElement As TaskElement, e As EventArgs)
        Public Event Task_MouseLeave(SourceTaskElement As TaskElement, e As EventArgs)
        Public Event Task_DoubleClick(SourceTaskElement As TaskElement, e As EventArgs)
        Public Event Task_KeyDown(SourceTaskElement As TaskElement, e As KeyEventArgs)
        Public Event Task_Dragged(SourceRow As Row, SourceRowColumn As RowColumn, SourceTaskElement As TaskElement, e As GiveFeedbackEventArgs)
        Public Event Task_TaskDrop(SourceTaskElement As TaskElement, TargetTaskElement As TaskElement, e As DragEventArgs)

        Private ReadOnly m_RowPanel As BoardRowPanel
        Private ReadOnly m_Rows As New List(Of Row)
        Private ReadOnly m_Dates As New List(Of Date)
        Private ReadOnly m_ToolTip As New ToolTip
        Private ReadOnly m_TimelineTimer As New Timer With {.Interval = 60000}

        Private m_SmallMode As Boolean
        Private m_AutoSizeRows As Boolean = True
        Private m_ParentHeader As Header
        Private m_ShowTimeline As Boolean
        Private m_ShrinkToFit As Boolean = True
        Private m_RowDragDropDisabled As Boolean
        Private m_DefaultRowHeight As Decimal
        Private m_ColumnColor1 As Color = Color.White
        Private m_ColumnColor2 As Color = Color.FromArgb(246, 246, 246)
        Private m_DragDropHourly As Boolean
        Private m_DraggablePartsPerHour As Integer = 4
        Private m_MinimumColumnWidth As Integer = 140

        Private m_TitleWidth As Integer
        Private m_Lefts() As Integer = {}
        Private m_Widths() As Integer = {}
        Private m_CrossIndex As Integer = -1
        Private m_CrossX As Integer = -1
        Private m_InLayout As Boolean

        Public Sub New()
            DoubleBuffered = True
            BackColor = Color.WhiteSmoke
            m_RowPanel = New BoardRowPanel With {.Dock = DockStyle.Fill, .Owner = Me}
            Controls.Add(m_RowPanel)
            AddHandler m_RowPanel.Scroll, AddressOf RowPanel_Scrolled
            AddHandler m_RowPanel.MouseWheel, AddressOf RowPanel_Scrolled
            AddHandler m_TimelineTimer.Tick, AddressOf TimelineTimer_Tick
        End Sub

#Region "Settings"

        ''' <summary>Smaller rows and fonts.</summary>
        Public Property SmallMode As Boolean
            Get
                Return m_SmallMode
            End Get
            Set(value As Boolean)
                m_SmallMode = value
                ResizeAll()
            End Set
        End Property

        ''' <summary>Rows share the board's height (none smaller than a minimum); otherwise DefaultRowHeight.</summary>
        Public Property AutoSizeRows As Boolean
            Get
                Return m_AutoSizeRows
            End Get
            Set(value As Boolean)
                m_AutoSizeRows = value
                ResizeAll()
            End Set
        End Property

        ''' <summary>Fixed row height when rows are not auto sized (0 = the standard height).</summary>
        Public Property DefaultRowHeight As Decimal
            Get
                Return m_DefaultRowHeight
            End Get
            Set(value As Decimal)
                m_DefaultRowHeight = value
                ResizeAll()
            End Set
        End Property

        ''' <summary>The header whose columns the days line up with.</summary>
        Public Property ParentHeader As Header
            Get
                Return m_ParentHeader
            End Get
            Set(value As Header)
                m_ParentHeader = value
                ResizeAll()
            End Set
        End Property

        ''' <summary>Draws a red line at the current time in today's cells.</summary>
        Public Property ShowTimeline As Boolean
            Get
                Return m_ShowTimeline
            End Get
            Set(value As Boolean)
                m_ShowTimeline = value
                m_TimelineTimer.Enabled = value AndAlso Not DesignMode
                InvalidateToday()
            End Set
        End Property

        ''' <summary>Days share the width (True) or are at least MinimumColumnWidth wide with sideways scrolling.</summary>
        Public Property ShrinkToFit As Boolean
            Get
                Return m_ShrinkToFit
            End Get
            Set(value As Boolean)
                m_ShrinkToFit = value
                ResizeAll()
            End Set
        End Property

        Public Property MinimumColumnWidth As Integer
            Get
                Return m_MinimumColumnWidth
            End Get
            Set(value As Integer)
                m_MinimumColumnWidth = Math.Max(20, value)
                ResizeAll()
            End Set
        End Property

        ''' <summary>Rows can't be dragged onto each other.</summary>
        Public Property RowDragDropDisabled As Boolean
            Get
                Return m_RowDragDropDisabled
            End Get
            Set(value As Boolean)
                m_RowDragDropDisabled = value
            End Set
        End Property

        ''' <summary>Alternating day colours of rows without their own.</summary>
        Public Property ColumnColor1 As Color
            Get
                Return m_ColumnColor1
            End Get
            Set(value As Color)
                m_ColumnColor1 = value
                InvalidateAll()
            End Set
        End Property

        Public Property ColumnColor2 As Color
            Get
                Return m_ColumnColor2
            End Get
            Set(value As Color)
                m_ColumnColor2 = value
                InvalidateAll()
            End Set
        End Property

        ''' <summary>Dropped tasks snap to whole hours.</summary>
        Public Property DragDropHourly As Boolean
            Get
                Return m_DragDropHourly
            End Get
            Set(value As Boolean)
                m_DragDropHourly = value
            End Set
        End Property

        ''' <summary>Dropped tasks snap to this fraction of an hour (4 = quarter hours).</summary>
        Public Property DraggablePartsPerHour As Integer
            Get
                Return m_DraggablePartsPerHour
            End Get
            Set(value As Integer)
                m_DraggablePartsPerHour = Math.Max(1, value)
            End Set
        End Property

#End Region

#Region "Rows"

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property RowPanel As BoardRowPanel
            Get
                Return m_RowPanel
            End Get
        End Property

        ''' <summary>The rows in display order (a copy).</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property Rows As List(Of Row)
            Get
                Return New List(Of Row)(m_Rows)
            End Get
        End Property

        <Browsable(False)>
        Public ReadOnly Property RowCount As Integer
            Get
                Return m_Rows.Count
            End Get
        End Property

        Public Sub AddRow(oRow As Row)
            If oRow Is Nothing Then Exit Sub
            m_Rows.Add(oRow)
            oRow.Font = Font
            m_RowPanel.Controls.Add(oRow)
            If oRow.BlockToolTip <> "" Then SetRowToolTip(oRow, oRow.BlockToolTip)
        End Sub

        ''' <summary>Removes and disposes all rows.</summary>
        Public Sub ClearRows()
            HideCrossHair()
            m_RowPanel.SuspendLayout()
            For Each r As Row In m_Rows
                m_RowPanel.Controls.Remove(r)
                r.ClearColumns()
                r.Dispose()
            Next
            m_Rows.Clear()
            m_RowPanel.ResumeLayout(False)
            m_RowPanel.AutoScrollPosition = Point.Empty
        End Sub

        Public Function RowByID(lID As Long) As Row
            For Each r As Row In m_Rows
                If r.ID = lID Then Return r
            Next
            Return Nothing
        End Function

        Friend Sub MoveRow(oRow As Row, iIndex As Integer)
            If Not m_Rows.Contains(oRow) Then Exit Sub
            m_Rows.Remove(oRow)
            m_Rows.Insert(Math.Max(0, Math.Min(iIndex, m_Rows.Count)), oRow)
            ResizeAll()
        End Sub

        Friend Sub SetRowToolTip(oRow As Row, sText As String)
            m_ToolTip.SetToolTip(oRow, sText)
        End Sub

#End Region

#Region "Columns"

        ''' <summary>
        ''' Makes every row's day cells from the header's columns (Header.ColumnInfo). dtData gives each
        ''' employee's hours per weekday (ID, SunStartTime, SunHrs, MonStartTime, MonHrs, ...); a day
        ''' without a value takes the header's hours. dtLeave (DateEntry, Reason, ParentID: '0' for
        ''' everyone or the row's ID) blocks days.
        ''' </summary>
        Public Sub SetColumns(oColumnInfo As Dictionary(Of Date, Dictionary(Of String, Object)), Optional dtData As DataTable = Nothing, Optional dtLeave As DataTable = Nothing)
            m_Dates.Clear()
            If oColumnInfo IsNot Nothing Then
                m_Dates.AddRange(oColumnInfo.Keys)
                m_Dates.Sort()
            End If

            For Each r As Row In m_Rows
                r.ClearColumns()
                Dim drEmployee As DataRow = Nothing
                If dtData IsNot Nothing AndAlso dtData.Columns.Contains("ID") Then
                    For Each dr As DataRow In dtData.Rows
                        If ToLong(dr("ID")) = r.ID Then
                            drEmployee = dr
                            Exit For
                        End If
                    Next
                End If

                For Each d As Date In m_Dates
                    Dim info As Dictionary(Of String, Object) = oColumnInfo(d)
                    Dim rc As New RowColumn With {.DayDate = d, .Font = Font}
                    Dim dHours As Decimal = ToDecimal(InfoValue(info, "Hours"))
                    Dim tsStart As TimeSpan = ToTime(InfoValue(info, "StartTime"), New TimeSpan(8, 0, 0))

                    If drEmployee IsNot Nothing Then
                        Dim sDay As String = DayAbbreviation(d)
                        Dim oHrs As Object = FieldValue(drEmployee, sDay & "Hrs")
                        If oHrs IsNot Nothing Then
                            dHours = ToDecimal(oHrs)
                            tsStart = ToTime(FieldValue(drEmployee, sDay & "StartTime"), tsStart)
                        End If
                    End If
                    rc.StartTime = tsStart
                    rc.Hours = dHours

                    If dtLeave IsNot Nothing Then
                        For Each drLeave As DataRow In dtLeave.Rows
                            If ToDateValue(FieldValue(drLeave, "DateEntry")).Date <> d.Date Then Continue For
                            Dim sParent As String = Convert.ToString(If(FieldValue(drLeave, "ParentID"), "0")).Trim
                            If sParent = "" OrElse sParent = "0" OrElse sParent = r.ID.ToString Then
                                Dim sReason As String = Convert.ToString(If(FieldValue(drLeave, "Reason"), ""))
                                rc.BlockReason = If(rc.BlockDay AndAlso rc.BlockReason <> "", rc.BlockReason & ", " & sReason, sReason)
                                rc.BlockDay = True
                            End If
                        Next
                    End If

                    r.AddColumn(rc)
                Next
            Next
        End Sub

        ''' <summary>The day cell of the given Name (the program keeps cells' names to find them again).</summary>
        Public Function ColumnByName(sName As String) As RowColumn
            For Each r As Row In m_Rows
                For Each rc As RowColumn In r.Columns
                    If rc.Name = sName Then Return rc
                Next
            Next
            Return Nothing
        End Function

#End Region

#Region "Tasks"

        ''' <summary>
        ''' The task elements matching every given value (-1 = any): board ID, job, parent task, sub task.
        ''' A task spread over several days gives one element per day. Returns a Collection (from 1).
        ''' </summary>
        Public Function GetTasksByID(Optional lID As Long = -1, Optional lJobID As Long = -1, Optional lParentTaskID As Long = -1, Optional lTaskID As Long = -1) As Collection
            Dim col As New Collection
            For Each r As Row In m_Rows
                For Each rc As RowColumn In r.Columns
                    For Each te As TaskElement In rc.Tasks
                        If TaskMatches(te, lID, lJobID, lParentTaskID, lTaskID) Then col.Add(te)
                    Next
                Next
            Next
            Return col
        End Function

        Friend Shared Function TaskMatches(te As TaskElement, lID As Long, lJobID As Long, lParentTaskID As Long, lTaskID As Long) As Boolean
            If lID <> -1 AndAlso te.ID <> lID Then Return False
            If lJobID <> -1 AndAlso te.JobID <> lJobID Then Return False
            If lParentTaskID <> -1 AndAlso te.ParentTaskID <> lParentTaskID Then Return False
            If lTaskID <> -1 AndAlso te.TaskID <> lTaskID Then Return False
            Return True
        End Function

        ''' <summary>Takes every element of the board ID off the board (the other tasks stay where they are).</summary>
        Public Sub RemoveTaskByID(lID As Long)
            For Each r As Row In m_Rows
                For Each rc As RowColumn In r.Columns
                    rc.RemoveTaskByID(lID)
                Next
            Next
        End Sub

#End Region

#Region "Layout"

        Private ReadOnly Property RowHeight As Integer
            Get
                If m_DefaultRowHeight > 0 Then Return CInt(m_DefaultRowHeight)
                Return If(m_SmallMode, 34, 52)
            End Get
        End Property

        ''' <summary>Auto sized rows are never lower than this (DefaultRowHeight when set).</summary>
        Private ReadOnly Property MinimumAutoRowHeight As Integer
            Get
                If m_DefaultRowHeight > 0 Then Return CInt(m_DefaultRowHeight)
                Return If(m_SmallMode, 24, 40)
            End Get
        End Property

        ''' <summary>Width of the row titles at the left.</summary>
        Friend ReadOnly Property TitleWidth As Integer
            Get
                Return If(m_SmallMode, 120, 160)
            End Get
        End Property

        ''' <summary>Lays out rows, day cells and tasks, and lines the header's columns up with the days.</summary>
        Public Sub ResizeAll()
            If m_InLayout OrElse m_RowPanel Is Nothing Then Exit Sub
            m_InLayout = True
            Try
                Dim iCount As Integer = m_Rows.Count
                Dim iPanelH As Integer = m_RowPanel.Height
                Dim iRowH As Integer = RowHeight
                If m_AutoSizeRows AndAlso iCount > 0 Then
                    iRowH = Math.Max(MinimumAutoRowHeight, iPanelH \ iCount)
                End If
                Dim bVScroll As Boolean = iRowH * iCount > iPanelH
                Dim iWidth As Integer = m_RowPanel.Width - If(bVScroll, SystemInformation.VerticalScrollBarWidth, 0)
                If m_AutoSizeRows AndAlso iCount > 0 AndAlso Not bVScroll Then iRowH = Math.Max(MinimumAutoRowHeight, iPanelH \ iCount)

                ' Day positions.
                m_TitleWidth = TitleWidth
                Dim n As Integer = m_Dates.Count
                If n = 0 AndAlso iCount > 0 Then n = m_Rows(0).ColumnCount
                ReDim m_Lefts(n - 1)
                ReDim m_Widths(n - 1)
                Dim dColW As Double = 0
                If n > 0 Then
                    dColW = Math.Max(1, (iWidth - m_TitleWidth)) / n
                    If Not m_ShrinkToFit Then dColW = Math.Max(dColW, m_MinimumColumnWidth)
                    For i As Integer = 0 To n - 1
                        m_Lefts(i) = m_TitleWidth + CInt(Math.Floor(i * dColW))
                        m_Widths(i) = m_TitleWidth + CInt(Math.Floor((i + 1) * dColW)) - m_Lefts(i)
                    Next
                End If
                Dim iContentW As Integer = Math.Max(iWidth, m_TitleWidth + CInt(Math.Ceiling(n * dColW)))

                ' Rows.
                m_RowPanel.SuspendLayout()
                Dim ptScroll As Point = m_RowPanel.AutoScrollPosition
                Dim y As Integer = 0
                For Each r As Row In m_Rows
                    r.SetBounds(ptScroll.X, ptScroll.Y + y, iContentW, iRowH)
                    r.LayoutColumns(m_TitleWidth, m_Lefts, m_Widths)
                    y += iRowH
                Next
                m_RowPanel.ResumeLayout(True)

                SyncHeader()
            Finally
                m_InLayout = False
            End Try
        End Sub

        Private Sub SyncHeader()
            If m_ParentHeader Is Nothing Then Exit Sub
            m_ParentHeader.ApplyLayout(m_TitleWidth, m_Lefts, m_Widths, m_RowPanel.AutoScrollPosition.X)
        End Sub

        Private Sub RowPanel_Scrolled(sender As Object, e As EventArgs)
            SyncHeader()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            ResizeAll()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            For Each r As Row In m_Rows
                r.Font = Font
            Next
        End Sub

        Private Sub InvalidateAll()
            For Each r As Row In m_Rows
                r.Invalidate(True)
            Next
        End Sub

        Private Sub InvalidateToday()
            For Each r As Row In m_Rows
                Dim rc As RowColumn = r.ColumnByDate(Date.Today)
                If rc IsNot Nothing Then rc.Invalidate()
            Next
        End Sub

        Private Sub TimelineTimer_Tick(sender As Object, e As EventArgs)
            If m_ShowTimeline Then InvalidateToday()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                m_TimelineTimer.Dispose()
                m_ToolTip.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

#End Region

#Region "Cross hair"

        Friend ReadOnly Property CrossHairColumnIndex As Integer
            Get
                Return m_CrossIndex
            End Get
        End Property

        Friend ReadOnly Property CrossHairX As Integer
            Get
                Return m_CrossX
            End Get
        End Property

        ''' <summary>Puts the cross hair at x in cell rc: a line through that day of every row and the time in the header.</summary>
        Friend Sub TrackCrossHair(rc As RowColumn, x As Integer)
            If rc Is Nothing Then Exit Sub
            If rc.Index = m_CrossIndex AndAlso x = m_CrossX Then Exit Sub
            InvalidateCrossHair()
            m_CrossIndex = rc.Index
            m_CrossX = x
            InvalidateCrossHair()
            If m_ParentHeader IsNot Nothing Then
                Dim ptHeader As Point = m_ParentHeader.PointToClient(rc.PointToScreen(New Point(x, 0)))
                m_ParentHeader.ShowCrossHair(ptHeader.X, rc.TimeAt(x))
            End If
        End Sub

        Friend Sub HideCrossHair()
            If m_CrossIndex < 0 Then Exit Sub
            InvalidateCrossHair()
            m_CrossIndex = -1
            m_CrossX = -1
            If m_ParentHeader IsNot Nothing Then m_ParentHeader.HideCrossHair()
        End Sub

        Private Sub InvalidateCrossHair()
            If m_CrossIndex < 1 Then Exit Sub
            For Each r As Row In m_Rows
                Dim rc As RowColumn = r.Column(m_CrossIndex)
                If rc IsNot Nothing Then rc.InvalidateStrip(m_CrossX)
            Next
        End Sub

#End Region

#Region "Events"

        Friend Sub RaiseRowMouseDown(oRow As Row, rc As RowColumn, e As MouseEventArgs)
            RaiseEvent Row_MouseDown(oRow, rc, e)
        End Sub

        Friend Sub RaiseRowMouseUp(oRow As Row, rc As RowColumn, e As MouseEventArgs)
            RaiseEvent Row_MouseUp(oRow, rc, e)
        End Sub

        Friend Sub RaiseRowTaskDrop(oSource As TaskElement, rc As RowColumn, dPos As Decimal)
            RaiseEvent Row_TaskDrop(oSource, rc, dPos)
        End Sub

        Friend Sub RaiseRowRowDrop(oSource As Row, oTarget As Row, bPart As Byte)
            RaiseEvent Row_RowDrop(oSource, oTarget, bPart)
        End Sub

        Friend Sub RaiseRowTitleMouseDown(oRow As Row, e As MouseEventArgs)
            RaiseEvent RowTitle_MouseDown(oRow, e)
        End Sub

        Friend Sub RaiseRowTitleMouseUp(oRow As Row, e As MouseEventArgs)
            RaiseEvent RowTitle_MouseUp(oRow, e)
        End Sub

        Friend Sub RaiseRowTitleDoubleClick(oRow As Row, e As EventArgs)
            RaiseEvent RowTitle_DoubleClick(oRow, e)
        End Sub

        Private Sub TaskMouseDown(te As TaskElement, e As MouseEventArgs) Implements ITaskHost.TaskMouseDown
            RaiseEvent Task_MouseDown(te, e)
        End Sub

        Private Sub TaskMouseUp(te As TaskElement, e As MouseEventArgs) Implements ITaskHost.TaskMouseUp
            RaiseEvent Task_MouseUp(te, e)
        End Sub

        Private Sub TaskMouseEnter(te As TaskElement, e As EventArgs) Implements ITaskHost.TaskMouseEnter
            RaiseEvent Task_MouseEnter(te, e)
        End Sub

        Private Sub TaskMouseLeave(te As TaskElement, e As EventArgs) Implements ITaskHost.TaskMouseLeave
            RaiseEvent Task_MouseLeave(te, e)
        End Sub

        Private Sub TaskDoubleClick(te As TaskElement, e As EventArgs) Implements ITaskHost.TaskDoubleClick
            RaiseEvent Task_DoubleClick(te, e)
        End Sub

        Private Sub TaskKeyDown(te As TaskElement, e As KeyEventArgs) Implements ITaskHost.TaskKeyDown
            RaiseEvent Task_KeyDown(te, e)
        End Sub

        Private Sub TaskDragged(te As TaskElement, e As GiveFeedbackEventArgs) Implements ITaskHost.TaskDragged
            Dim rc As RowColumn = TryCast(te.Parent, RowColumn)
            Dim r As Row = If(rc IsNot Nothing, rc.OwnerRow, Nothing)
            RaiseEvent Task_Dragged(r, rc, te, e)
        End Sub

        Private Sub TaskDrop(oSource As TaskElement, oTarget As TaskElement, e As DragEventArgs) Implements ITaskHost.TaskDrop
            HideCrossHair()
            RaiseEvent Task_TaskDrop(oSource, oTarget, e)
        End Sub

#End Region

#Region "Value helpers"

        Private Shared ReadOnly DayNames() As String = {"Sun", "Mon", "Tue", "Wed", "Thu", "Fri", "Sat"}

        Friend Shared Function DayAbbreviation(d As Date) As String
            Return DayNames(CInt(d.DayOfWeek))
        End Function

        Friend Shared Function InfoValue(info As Dictionary(Of String, Object), sKey As String) As Object
            If info Is Nothing OrElse Not info.ContainsKey(sKey) Then Return Nothing
            Return info(sKey)
        End Function

        ''' <summary>A row's field value, or Nothing when the column is missing or NULL.</summary>
        Friend Shared Function FieldValue(dr As DataRow, sColumn As String) As Object
            If dr Is Nothing OrElse Not dr.Table.Columns.Contains(sColumn) Then Return Nothing
            Dim o As Object = dr(sColumn)
            If o Is Nothing OrElse TypeOf o Is DBNull Then Return Nothing
            Return o
        End Function

        Friend Shared Function ToDecimal(o As Object) As Decimal
            If o Is Nothing OrElse TypeOf o Is DBNull Then Return 0
            Dim d As Decimal
            If TypeOf o Is String Then
                If Decimal.TryParse(DirectCast(o, String), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, d) Then Return d
                If Decimal.TryParse(DirectCast(o, String), d) Then Return d
                Return 0
            End If
            Try
                Return Convert.ToDecimal(o)
            Catch
                Return 0
            End Try
        End Function

        Friend Shared Function ToLong(o As Object) As Long
            Return CLng(Math.Round(ToDecimal(o)))
        End Function

        Friend Shared Function ToDateValue(o As Object) As Date
            If o Is Nothing OrElse TypeOf o Is DBNull Then Return Nothing
            If TypeOf o Is Date Then Return DirectCast(o, Date)
            Dim d As Date
            Dim s As String = Convert.ToString(o)
            If Date.TryParseExact(s, {"yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-dd HH:mm:ss.fff"},
                                  Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return d
            If Date.TryParse(s, d) Then Return d
            Return Nothing
        End Function

        ''' <summary>A time of day from a Date, TimeSpan or text ("08:00", "8:30:00", "2020-01-01 08:00:00").</summary>
        Friend Shared Function ToTime(o As Object, tsDefault As TimeSpan) As TimeSpan
            If o Is Nothing OrElse TypeOf o Is DBNull Then Return tsDefault
            If TypeOf o Is TimeSpan Then Return DirectCast(o, TimeSpan)
            If TypeOf o Is Date Then Return DirectCast(o, Date).TimeOfDay
            Dim s As String = Convert.ToString(o).Trim
            If s = "" Then Return tsDefault
            Dim ts As TimeSpan
            If TimeSpan.TryParse(s, ts) AndAlso ts.TotalHours < 24 Then Return ts
            Dim d As Date
            If Date.TryParse(s, d) Then Return d.TimeOfDay
            Return tsDefault
        End Function

#End Region

    End Class

End Namespace
