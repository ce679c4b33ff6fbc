' Replaces PPControls.JobRowColumn from the maker's own control library (not available): WORKING REPLACEMENT.
' Written from the program's calls only (cBoard.SetJobInfo / SplitUnplannedTask / ReverseSplitUnplannedTask
' / RemoveTask / ValidDrop, cBoardFunctions.CreateJobInfoRow, fBoardJobs.RefreshJobRow, fBoardDock,
' fBoardJobOverview, fBoard drop handlers).
'
' The task cell of a JobRow (TaskPanel, TaskPanel2): it holds task elements (planned, docked or unplanned
' tasks of the job) side by side, each as wide as its hours (shrunk together when they don't fit), and
' shows its Text (e.g. "No admin tasks") when it holds none. The tasks can be dragged from here onto the
' board. ParentID is the ID of its row (the job).
Imports System.Drawing
Imports System.Windows.Forms

Namespace PPControls

    Public Class JobRowColumn
        Inherits Control

        Private Const PixelsPerHour As Integer = 14
        Private Const MinimumTaskWidth As Integer = 30

        Private ReadOnly m_Tasks As New List(Of TaskElement)
        Private m_DayDate As Date

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property DayDate As Date
            Get
                Return m_DayDate
            End Get
            Set(value As Date)
                m_DayDate = value
            End Set
        End Property

        ''' <summary>The ID of the row (job) the cell belongs to.</summary>
        Public ReadOnly Property ParentID As Long
            Get
                Dim r As JobRow = TryCast(Parent, JobRow)
                Return If(r Is Nothing, 0L, r.ID)
            End Get
        End Property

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

        Public Function TaskByID(lID As Long) As TaskElement
            For Each te As TaskElement In m_Tasks
                If te.ID = lID Then Return te
            Next
            Return Nothing
        End Function

        ''' <summary>Position of the task in the cell, counting from 1 (0 = not in the cell).</summary>
        Public Function TaskIndex(oTaskElement As TaskElement) As Integer
            Return m_Tasks.IndexOf(oTaskElement) + 1
        End Function

        ''' <summary>Adds a task at the end, or with iIndex &gt; 0 after the first iIndex tasks.</summary>
        Public Sub AddTask(oTaskElement As TaskElement, Optional iIndex As Integer = 0)
            If oTaskElement Is Nothing Then Exit Sub
            If oTaskElement.Parent IsNot Nothing Then oTaskElement.Parent.Controls.Remove(oTaskElement)
            If iIndex > 0 AndAlso iIndex < m_Tasks.Count Then
                m_Tasks.Insert(iIndex, oTaskElement)
            Else
                m_Tasks.Add(oTaskElement)
            End If
            Renumber()
            Controls.Add(oTaskElement)
            ResizeAll()
            Invalidate()
        End Sub

        Public Sub RemoveTaskByID(lID As Long)
            For i As Integer = m_Tasks.Count - 1 To 0 Step -1
                If m_Tasks(i).ID = lID Then
                    Dim te As TaskElement = m_Tasks(i)
                    m_Tasks.RemoveAt(i)
                    Controls.Remove(te)
                    te.Dispose()
                End If
            Next
            Renumber()
            ResizeAll()
            Invalidate()
        End Sub

        Public Sub ClearAll()
            For Each te As TaskElement In m_Tasks
                Controls.Remove(te)
                te.Dispose()
            Next
            m_Tasks.Clear()
            Invalidate()
        End Sub

        Private Sub Renumber()
            For i As Integer = 0 To m_Tasks.Count - 1
                m_Tasks(i).Index = i + 1
            Next
        End Sub

        ''' <summary>Places the tasks side by side, each as wide as its hours.</summary>
        Public Sub ResizeAll()
            If m_Tasks.Count = 0 Then Exit Sub
            Dim iAvail As Integer = Math.Max(1, ClientSize.Width - 4)
            Dim widths(m_Tasks.Count - 1) As Integer
            Dim iTotal As Integer = 0
            For i As Integer = 0 To m_Tasks.Count - 1
                widths(i) = Math.Max(MinimumTaskWidth, CInt(Math.Ceiling(Math.Max(0D, m_Tasks(i).Hours) * PixelsPerHour)))
                iTotal += widths(i) + 2
            Next
            Dim dScale As Double = If(iTotal > iAvail, iAvail / iTotal, 1.0)
            Dim x As Integer = 2
            Dim h As Integer = Math.Max(6, ClientSize.Height - 6)
            For i As Integer = 0 To m_Tasks.Count - 1
                Dim te As TaskElement = m_Tasks(i)
                Dim w As Integer = Math.Max(6, CInt(widths(i) * dScale))
                te.HoursVisible = te.Hours
                te.SetBounds(x, 3, w, h)
                x += w + CInt(2 * dScale)
            Next
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            ResizeAll()
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If m_Tasks.Count = 0 AndAlso Text <> "" Then
                TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(4, 0, ClientSize.Width - 4, ClientSize.Height), Color.Gray,
                                      TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix)
            End If
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Dim r As JobRow = TryCast(Parent, JobRow)
            If r IsNot Nothing Then r.ChildMouseDown(Me, e)
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            Dim r As JobRow = TryCast(Parent, JobRow)
            If r IsNot Nothing Then r.ChildDoubleClick(Me, e)
        End Sub

    End Class

End Namespace
