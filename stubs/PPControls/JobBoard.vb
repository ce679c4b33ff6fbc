' Replaces PPControls.JobBoard from the maker's own control library (not available): WORKING REPLACEMENT.
' Written from the program's calls only (fBoardJobs, fBoardTracker, fBoardJobOverview, fBoardDock and their
' designers, fBoard and cBoard.SetJobInfo / ShowUnplannedTaskMenu / SplitUnplannedTask (the job info
' panel's JobTasks)).
'
' A list of jobs (or of a job's tasks): a header line of column titles (AddTitle: key, text, width,
' sortable, tooltip; a click on a sortable title raises Header_TitleClick(label, e); SortLabel marks the
' sorted title with an up/down arrow) over a scrolling panel (PanelBoard) holding PanelRows, in which the
' JobRows are stacked (DefaultRowHeight, or a row's SetHeight). Rows are found by ID (RowByID,
' RemoveRowByID), their tasks by value (GetTasksByID). The board raises the events of its rows
' (Row_MouseDown, Row_DoubleClick, Row_TitleClick) and of the task elements in them (Task_MouseDown,
' Task_MouseUp, Task_MouseEnter, Task_MouseLeave).
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace PPControls

    Public Class JobBoard
        Inherits UserControl
        Implements ITaskHost

        Public Event Header_TitleClick(SourceHeaderLabel As Label, e As EventArgs)
        Public Event Row_MouseDown(SourceJobRow As JobRow, e As MouseEventArgs)
        Public Event Row_DoubleClick(SourceJobRow As JobRow, e As EventArgs)
        Public Event Row_TitleClick(SourceLabel As Label, SourceJobRow As JobRow, e As EventArgs)
        Public Event Task_MouseDown(SourceTaskElement As TaskElement, e As MouseEventArgs)
        Public Event Task_MouseUp(SourceTaskElement As TaskElement, e As MouseEventArgs)
        Public Event Task_MouseEnter(SourceTaskElement As TaskElement, e As EventArgs)
        Public Event Task_MouseLeave(SourceTaskElement As TaskElement, e As EventArgs)

        Private ReadOnly m_PanelHeader As New Panel
        Private ReadOnly m_PanelBoard As New Panel
        Private ReadOnly m_PanelRows As New Panel
        Private ReadOnly m_Rows As New List(Of JobRow)
        Private ReadOnly m_Titles As New Collection
        Private ReadOnly m_TitleList As New List(Of Label)
        Private ReadOnly m_TitleWidths As New Dictionary(Of Label, Integer)
        Private ReadOnly m_Sortable As New Dictionary(Of Label, Boolean)
        Private ReadOnly m_ToolTip As New ToolTip
        Private m_SortedLabel As Label
        Private m_SortedDescending As Boolean

        Private m_DefaultRowHeight As Decimal
        Private m_AutoWidth As Boolean
        Private m_HeaderVisible As Boolean = True
        Private m_InLayout As Boolean

        Public Sub New()
            DoubleBuffered = True
            BackColor = Color.White
            With m_PanelHeader
                .Dock = DockStyle.Top
                .Height = 26
                .BackColor = Color.WhiteSmoke
                .Visible = False
            End With
            With m_PanelBoard
                .Dock = DockStyle.Fill
                .AutoScroll = True
            End With
            m_PanelRows.Location = Point.Empty
            m_PanelBoard.Controls.Add(m_PanelRows)
            Controls.Add(m_PanelBoard)
            Controls.Add(m_PanelHeader)
            AddHandler m_PanelHeader.Paint, AddressOf PanelHeader_Paint
            AddHandler m_PanelBoard.Scroll, AddressOf PanelBoard_Scroll
        End Sub

#Region "Settings"

        ''' <summary>Height of rows without their own SetHeight (0 = 35).</summary>
        Public Property DefaultRowHeight As Decimal
            Get
                Return m_DefaultRowHeight
            End Get
            Set(value As Decimal)
                m_DefaultRowHeight = value
                ResizeAll()
            End Set
        End Property

        Public Property HeaderBackColor As Color
            Get
                Return m_PanelHeader.BackColor
            End Get
            Set(value As Color)
                m_PanelHeader.BackColor = value
            End Set
        End Property

        ''' <summary>Shows the header line (it shows only once it has titles).</summary>
        Public Property HeaderVisible As Boolean
            Get
                Return m_HeaderVisible
            End Get
            Set(value As Boolean)
                m_HeaderVisible = value
                m_PanelHeader.Visible = m_HeaderVisible AndAlso m_TitleList.Count > 0
            End Set
        End Property

        ''' <summary>The last header title stretches to the full width (over the task cells).</summary>
        Public Property AutoWidth As Boolean
            Get
                Return m_AutoWidth
            End Get
            Set(value As Boolean)
                m_AutoWidth = value
                LayoutHeader()
            End Set
        End Property

        ''' <summary>The scrolling panel the rows are in.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property PanelBoard As Panel
            Get
                Return m_PanelBoard
            End Get
        End Property

        ''' <summary>The panel the rows are stacked in (inside PanelBoard).</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property PanelRows As Panel
            Get
                Return m_PanelRows
            End Get
        End Property

#End Region

#Region "Header"

        ''' <summary>The header title labels in the order added (from 1).</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property Titles As Collection
            Get
                Return m_Titles
            End Get
        End Property

        ''' <summary>Adds a header title; a click on a sortable one raises Header_TitleClick.</summary>
        Public Function AddTitle(sKey As String, sText As String, iWidth As Integer, Optional bSortable As Boolean = False, Optional sToolTip As String = "") As Label
            Dim lbl As New Label With {
                .Name = If(sKey, ""),
                .Text = If(sText, ""),
                .AutoSize = False,
                .AutoEllipsis = True,
                .TextAlign = ContentAlignment.MiddleLeft,
                .Padding = New Padding(2, 0, 12, 0),
                .BackColor = Color.Transparent,
                .Cursor = If(bSortable, Cursors.Hand, Cursors.Default)
            }
            lbl.Font = New Font(Font, FontStyle.Bold)
            If lbl.Name <> "" AndAlso Not m_Titles.Contains(lbl.Name) Then
                m_Titles.Add(lbl, lbl.Name)
            Else
                m_Titles.Add(lbl)
            End If
            m_TitleList.Add(lbl)
            m_TitleWidths(lbl) = iWidth
            m_Sortable(lbl) = bSortable
            If sToolTip <> "" Then m_ToolTip.SetToolTip(lbl, sToolTip)
            AddHandler lbl.Click, AddressOf HeaderLabel_Click
            AddHandler lbl.Paint, AddressOf HeaderLabel_Paint
            m_PanelHeader.Controls.Add(lbl)
            m_PanelHeader.Visible = m_HeaderVisible
            LayoutHeader()
            Return lbl
        End Function

        Public Function GetLabelByKey(sKey As String) As Label
            If sKey IsNot Nothing AndAlso m_Titles.Contains(sKey) Then Return DirectCast(m_Titles(sKey), Label)
            Return Nothing
        End Function

        ''' <summary>Marks lbl as the sorted title (arrow up, or down when bDescending).</summary>
        Public Sub SortLabel(lbl As Label, bDescending As Boolean)
            Dim oOld As Label = m_SortedLabel
            m_SortedLabel = lbl
            m_SortedDescending = bDescending
            If oOld IsNot Nothing Then oOld.Invalidate()
            If lbl IsNot Nothing Then lbl.Invalidate()
        End Sub

        Private Sub HeaderLabel_Click(sender As Object, e As EventArgs)
            Dim lbl As Label = DirectCast(sender, Label)
            If m_Sortable.ContainsKey(lbl) AndAlso m_Sortable(lbl) Then RaiseEvent Header_TitleClick(lbl, e)
        End Sub

        Private Sub HeaderLabel_Paint(sender As Object, e As PaintEventArgs)
            If sender IsNot m_SortedLabel Then Exit Sub
            Dim lbl As Label = DirectCast(sender, Label)
            Dim x As Integer = lbl.ClientSize.Width - 10
            Dim y As Integer = lbl.ClientSize.Height \ 2
            Dim pts() As Point
            If m_SortedDescending Then
                pts = {New Point(x, y - 2), New Point(x + 7, y - 2), New Point(x + 3, y + 3)}
            Else
                pts = {New Point(x, y + 3), New Point(x + 7, y + 3), New Point(x + 3, y - 2)}
            End If
            e.Graphics.FillPolygon(Brushes.DimGray, pts)
        End Sub

        Private Sub LayoutHeader()
            Dim x As Integer = m_PanelBoard.AutoScrollPosition.X
            For i As Integer = 0 To m_TitleList.Count - 1
                Dim lbl As Label = m_TitleList(i)
                Dim w As Integer = m_TitleWidths(lbl)
                If m_AutoWidth AndAlso i = m_TitleList.Count - 1 Then w = Math.Max(w, m_PanelHeader.ClientSize.Width - x)
                lbl.SetBounds(x, 0, w, m_PanelHeader.ClientSize.Height)
                x += w
            Next
        End Sub

        Private Sub PanelHeader_Paint(sender As Object, e As PaintEventArgs)
            e.Graphics.DrawLine(Pens.Silver, 0, m_PanelHeader.ClientSize.Height - 1, m_PanelHeader.ClientSize.Width, m_PanelHeader.ClientSize.Height - 1)
        End Sub

        Private Sub PanelBoard_Scroll(sender As Object, e As ScrollEventArgs)
            LayoutHeader()
        End Sub

#End Region

#Region "Rows"

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property Rows As List(Of JobRow)
            Get
                Return New List(Of JobRow)(m_Rows)
            End Get
        End Property

        Public Sub AddRow(oRow As JobRow)
            If oRow Is Nothing Then Exit Sub
            m_Rows.Add(oRow)
            oRow.Font = Font
            m_PanelRows.Controls.Add(oRow)
            ResizeAll()
        End Sub

        Public Sub ClearRows()
            m_PanelRows.SuspendLayout()
            For Each r As JobRow In m_Rows
                m_PanelRows.Controls.Remove(r)
                r.Dispose()
            Next
            m_Rows.Clear()
            m_PanelRows.ResumeLayout(False)
            ResizeAll()
        End Sub

        Public Function RowByID(lID As Long) As JobRow
            For Each r As JobRow In m_Rows
                If r.ID = lID Then Return r
            Next
            Return Nothing
        End Function

        Public Sub RemoveRowByID(lID As Long)
            For i As Integer = m_Rows.Count - 1 To 0 Step -1
                If m_Rows(i).ID = lID Then
                    Dim r As JobRow = m_Rows(i)
                    m_Rows.RemoveAt(i)
                    m_PanelRows.Controls.Remove(r)
                    r.Dispose()
                End If
            Next
            ResizeAll()
        End Sub

        ''' <summary>Task elements of all rows matching every given value (-1 = any). A Collection from 1.</summary>
        Public Function GetTasksByID(Optional lID As Long = -1, Optional lJobID As Long = -1, Optional lParentTaskID As Long = -1, Optional lTaskID As Long = -1) As Collection
            Dim col As New Collection
            For Each r As JobRow In m_Rows
                For Each rc As JobRowColumn In {r.TaskPanel, r.TaskPanel2}
                    For Each te As TaskElement In rc.Tasks
                        If Board.TaskMatches(te, lID, lJobID, lParentTaskID, lTaskID) Then col.Add(te)
                    Next
                Next
            Next
            Return col
        End Function

        ''' <summary>Stacks the rows and sizes them to the width.</summary>
        Public Sub ResizeAll()
            If m_InLayout Then Exit Sub
            m_InLayout = True
            Try
                Dim iDefault As Integer = If(m_DefaultRowHeight > 0, CInt(m_DefaultRowHeight), 35)
                Dim iTotal As Integer = 0
                Dim iContentW As Integer = 0
                For Each r As JobRow In m_Rows
                    iTotal += If(r.SetHeight > 0, r.SetHeight, iDefault)
                    iContentW = Math.Max(iContentW, r.ContentWidth)
                Next
                Dim iClientW As Integer = m_PanelBoard.ClientSize.Width
                If iTotal > m_PanelBoard.ClientSize.Height AndAlso Not m_PanelBoard.VerticalScroll.Visible Then iClientW -= SystemInformation.VerticalScrollBarWidth
                Dim iWidth As Integer = Math.Max(iClientW, iContentW)

                Dim pt As Point = m_PanelBoard.AutoScrollPosition
                m_PanelRows.SetBounds(pt.X, pt.Y, iWidth, Math.Max(1, iTotal))
                Dim y As Integer = 0
                For Each r As JobRow In m_Rows
                    Dim h As Integer = If(r.SetHeight > 0, r.SetHeight, iDefault)
                    r.SetBounds(0, y, iWidth, h)
                    r.LayoutContent()
                    r.TaskPanel.ResizeAll()
                    r.TaskPanel2.ResizeAll()
                    y += h
                Next
                LayoutHeader()
            Finally
                m_InLayout = False
            End Try
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            ResizeAll()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            For Each lbl As Label In m_TitleList
                lbl.Font = New Font(Font, FontStyle.Bold)
            Next
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then m_ToolTip.Dispose()
            MyBase.Dispose(disposing)
        End Sub

#End Region

#Region "Events"

        Friend Sub RaiseRowMouseDown(r As JobRow, e As MouseEventArgs)
            RaiseEvent Row_MouseDown(r, e)
        End Sub

        Friend Sub RaiseRowDoubleClick(r As JobRow, e As EventArgs)
            RaiseEvent Row_DoubleClick(r, e)
        End Sub

        Friend Sub RaiseRowTitleClick(lbl As Label, r As JobRow, e As EventArgs)
            RaiseEvent Row_TitleClick(lbl, r, e)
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

        ' Task double clicks, keys, drag feedback and drops on tasks have no JobBoard event: the
        ' forms act on the tasks of a job list through the events above and by dragging them to the board.
        Private Sub TaskDoubleClick(te As TaskElement, e As EventArgs) Implements ITaskHost.TaskDoubleClick
            Dim r As JobRow = TryCast(If(te.Parent IsNot Nothing, te.Parent.Parent, Nothing), JobRow)
            If r IsNot Nothing Then RaiseEvent Row_DoubleClick(r, e)
        End Sub

        Private Sub TaskKeyDown(te As TaskElement, e As KeyEventArgs) Implements ITaskHost.TaskKeyDown
        End Sub

        Private Sub TaskDragged(te As TaskElement, e As GiveFeedbackEventArgs) Implements ITaskHost.TaskDragged
        End Sub

        Private Sub TaskDrop(oSource As TaskElement, oTarget As TaskElement, e As DragEventArgs) Implements ITaskHost.TaskDrop
        End Sub

#End Region

    End Class

End Namespace
