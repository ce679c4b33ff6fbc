' Replaces PPControls.JobRow from the maker's own control library (not available): WORKING REPLACEMENT.
' Written from the program's calls only (cBoardFunctions.CreateJobInfoRow / CreateJobRow /
' CreateTrackerRow / CreateJobOverviewRow / CreateDockRow / UpdateJobRowStatus, cBoard.SetJobInfo /
' SplitUnplannedTask, fBoardJobs, fBoardTracker, fBoardJobOverview, fBoardDock).
'
' One line of a JobBoard: a job (or a planned task of a job). AddTitle adds its cells from left to right:
' a label of the given width with text and/or image, named by its key so the program can find it again
' (Title(key), Titles(n) from 1) and give it a tooltip (ToolTip(label) = text). To the right come the
' task cells TaskPanel and TaskPanel2 (the second one shows when it holds tasks or text; they then share
' the width). Under the mouse the titles take HoverForeColor. A click on a title raises the board's
' Row_TitleClick(label, row, e), a mouse down anywhere Row_MouseDown, a double click Row_DoubleClick.
' SetHeight fixes the row's height (otherwise the board's DefaultRowHeight).
Imports System.Drawing
Imports System.Windows.Forms

Namespace PPControls

    Public Class JobRow
        Inherits Control

        Private ReadOnly m_TaskPanel As New JobRowColumn
        Private ReadOnly m_TaskPanel2 As New JobRowColumn
        Private ReadOnly m_Titles As New Collection
        Private ReadOnly m_TitleList As New List(Of Label)
        Private ReadOnly m_Widths As New Dictionary(Of Label, Integer)
        Private ReadOnly m_NormalColors As New Dictionary(Of Label, Color)
        Private m_Tip As System.Windows.Forms.ToolTip
        Private m_ID As Long
        Private m_HoverForeColor As Color = Color.Empty
        Private m_SetHeight As Integer
        Private m_Hover As Boolean
        Private m_TwoPanels As Boolean

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
            m_TaskPanel.Name = "TaskPanel"
            m_TaskPanel2.Name = "TaskPanel2"
            m_TaskPanel2.Visible = False
            Controls.Add(m_TaskPanel)
            Controls.Add(m_TaskPanel2)
            HookChild(m_TaskPanel)
            HookChild(m_TaskPanel2)
            AddHandler m_TaskPanel2.TextChanged, AddressOf TaskPanel2_Changed
            AddHandler m_TaskPanel2.ControlAdded, AddressOf TaskPanel2_Changed
            AddHandler m_TaskPanel2.ControlRemoved, AddressOf TaskPanel2_Changed
        End Sub

#Region "Values"

        ''' <summary>The job's (or task's) ID.</summary>
        Public Property ID As Long
            Get
                Return m_ID
            End Get
            Set(value As Long)
                m_ID = value
            End Set
        End Property

        ''' <summary>Colour of the titles while the mouse is over the row (Empty = unchanged).</summary>
        Public Property HoverForeColor As Color
            Get
                Return m_HoverForeColor
            End Get
            Set(value As Color)
                m_HoverForeColor = value
            End Set
        End Property

        ''' <summary>Fixed height of this row (0 = the board's DefaultRowHeight).</summary>
        Public Property SetHeight As Integer
            Get
                Return m_SetHeight
            End Get
            Set(value As Integer)
                m_SetHeight = value
                Dim jb As JobBoard = OwnerBoard
                If jb IsNot Nothing Then jb.ResizeAll()
            End Set
        End Property

        Public ReadOnly Property TaskPanel As JobRowColumn
            Get
                Return m_TaskPanel
            End Get
        End Property

        Public ReadOnly Property TaskPanel2 As JobRowColumn
            Get
                Return m_TaskPanel2
            End Get
        End Property

        ''' <summary>The title labels in the order added (from 1).</summary>
        Public ReadOnly Property Titles As Collection
            Get
                Return m_Titles
            End Get
        End Property

        ''' <summary>The title label of the key, or Nothing.</summary>
        Public Function Title(sKey As String) As Label
            If sKey IsNot Nothing AndAlso m_Titles.Contains(sKey) Then Return DirectCast(m_Titles(sKey), Label)
            Return Nothing
        End Function

        ''' <summary>The tooltip of a title (or any control of the row).</summary>
        Public Property ToolTip(oControl As Control) As String
            Get
                If m_Tip Is Nothing OrElse oControl Is Nothing Then Return ""
                Return m_Tip.GetToolTip(oControl)
            End Get
            Set(value As String)
                If oControl Is Nothing Then Exit Property
                If m_Tip Is Nothing Then m_Tip = New System.Windows.Forms.ToolTip
                m_Tip.SetToolTip(oControl, If(value, ""))
            End Set
        End Property

        Friend ReadOnly Property OwnerBoard As JobBoard
            Get
                Dim c As Control = Parent
                While c IsNot Nothing
                    If TypeOf c Is JobBoard Then Return DirectCast(c, JobBoard)
                    c = c.Parent
                End While
                Return Nothing
            End Get
        End Property

#End Region

#Region "Titles and layout"

        ''' <summary>Adds a title cell of the given width; its Name is the key.</summary>
        Public Function AddTitle(sKey As String, sText As String, iWidth As Integer, Optional oImage As Image = Nothing) As Label
            Dim lbl As New Label With {
                .Name = If(sKey, ""),
                .Text = If(sText, ""),
                .AutoSize = False,
                .AutoEllipsis = True,
                .TextAlign = ContentAlignment.MiddleLeft,
                .Padding = New Padding(2, 0, 0, 0),
                .BackColor = Color.Transparent,
                .Image = oImage,
                .ImageAlign = ContentAlignment.MiddleCenter
            }
            If lbl.Name <> "" AndAlso Not m_Titles.Contains(lbl.Name) Then
                m_Titles.Add(lbl, lbl.Name)
            Else
                m_Titles.Add(lbl)
            End If
            m_TitleList.Add(lbl)
            m_Widths(lbl) = iWidth
            Controls.Add(lbl)
            HookChild(lbl)
            AddHandler lbl.Click, AddressOf Title_Click
            LayoutContent()
            Return lbl
        End Function

        ''' <summary>Titles from the left, then the task cells in the rest of the width.</summary>
        Friend Sub LayoutContent()
            Dim h As Integer = Math.Max(1, ClientSize.Height - 1)
            Dim x As Integer = 0
            For Each lbl As Label In m_TitleList
                lbl.SetBounds(x, 0, m_Widths(lbl), h)
                x += m_Widths(lbl)
            Next
            Dim iRest As Integer = Math.Max(40, ClientSize.Width - x)
            Dim bTwo As Boolean = m_TaskPanel2.TaskCount > 0 OrElse m_TaskPanel2.Text <> ""
            m_TwoPanels = bTwo
            m_TaskPanel2.Visible = bTwo
            If bTwo Then
                m_TaskPanel.SetBounds(x, 0, iRest \ 2, h)
                m_TaskPanel2.SetBounds(x + iRest \ 2, 0, iRest - iRest \ 2, h)
            Else
                m_TaskPanel.SetBounds(x, 0, iRest, h)
            End If
        End Sub

        ''' <summary>Width the titles need plus room for the tasks.</summary>
        Friend ReadOnly Property ContentWidth As Integer
            Get
                Dim x As Integer = 0
                For Each lbl As Label In m_TitleList
                    x += m_Widths(lbl)
                Next
                Return x + 60
            End Get
        End Property

        Private Sub TaskPanel2_Changed(sender As Object, e As EventArgs)
            Dim bTwo As Boolean = m_TaskPanel2.TaskCount > 0 OrElse m_TaskPanel2.Text <> ""
            If bTwo <> m_TwoPanels Then LayoutContent()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            LayoutContent()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.DrawLine(Pens.Gainsboro, 0, ClientSize.Height - 1, ClientSize.Width, ClientSize.Height - 1)
        End Sub

#End Region

#Region "Mouse"

        Private Sub HookChild(c As Control)
            AddHandler c.MouseEnter, AddressOf Child_MouseEnter
            AddHandler c.MouseLeave, AddressOf Child_MouseLeave
            If TypeOf c Is Label Then
                AddHandler c.MouseDown, AddressOf Label_MouseDown
                AddHandler c.DoubleClick, AddressOf Label_DoubleClick
            End If
        End Sub

        Private Sub Title_Click(sender As Object, e As EventArgs)
            Dim jb As JobBoard = OwnerBoard
            If jb IsNot Nothing Then jb.RaiseRowTitleClick(DirectCast(sender, Label), Me, e)
        End Sub

        Private Sub Label_MouseDown(sender As Object, e As MouseEventArgs)
            ChildMouseDown(DirectCast(sender, Control), e)
        End Sub

        Private Sub Label_DoubleClick(sender As Object, e As EventArgs)
            ChildDoubleClick(DirectCast(sender, Control), e)
        End Sub

        Friend Sub ChildMouseDown(c As Control, e As MouseEventArgs)
            Dim jb As JobBoard = OwnerBoard
            If jb IsNot Nothing Then jb.RaiseRowMouseDown(Me, e)
        End Sub

        Friend Sub ChildDoubleClick(c As Control, e As EventArgs)
            Dim jb As JobBoard = OwnerBoard
            If jb IsNot Nothing Then jb.RaiseRowDoubleClick(Me, e)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            ChildMouseDown(Me, e)
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            ChildDoubleClick(Me, e)
        End Sub

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            MyBase.OnMouseEnter(e)
            SetHover(True)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            CheckHover()
        End Sub

        Private Sub Child_MouseEnter(sender As Object, e As EventArgs)
            SetHover(True)
        End Sub

        Private Sub Child_MouseLeave(sender As Object, e As EventArgs)
            CheckHover()
        End Sub

        Private Sub CheckHover()
            If IsDisposed Then Exit Sub
            SetHover(ClientRectangle.Contains(PointToClient(Cursor.Position)))
        End Sub

        Private Sub SetHover(bHover As Boolean)
            If m_Hover = bHover Then Exit Sub
            m_Hover = bHover
            If m_HoverForeColor.IsEmpty Then Exit Sub
            For Each lbl As Label In m_TitleList
                If bHover Then
                    m_NormalColors(lbl) = lbl.ForeColor
                    lbl.ForeColor = m_HoverForeColor
                ElseIf m_NormalColors.ContainsKey(lbl) Then
                    ' A colour the program set while hovering (e.g. red) stays.
                    If lbl.ForeColor = m_HoverForeColor Then lbl.ForeColor = m_NormalColors(lbl)
                End If
            Next
            If Not bHover Then m_NormalColors.Clear()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso m_Tip IsNot Nothing Then
                m_Tip.Dispose()
                m_Tip = Nothing
            End If
            MyBase.Dispose(disposing)
        End Sub

#End Region

    End Class

End Namespace
