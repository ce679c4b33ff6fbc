' Replaces PPControls.Row from the maker's own control library (not available): WORKING REPLACEMENT.
' Written from the program's calls only (cBoardFunctions.CreateRow, cBoard.RefreshRows / RefreshRow /
' ClockOnNCTask / ClockOffNCTask, cLoanCarsBoard.RefreshRows, fBoard, fTimeClock, fLoanCarBoard).
'
' One board row: an employee (or a loan car). The title area at the left shows TitleText (bold while the
' employee is clocked on, TitleBold) and SubTitleText (department), and the colour of a running
' non-chargeable task (BlockColor, with BlockToolTip as its tooltip; BlockTag keeps that task's ID).
' To the right the row holds one RowColumn per day, placed under the header's columns by the Board.
' Mouse actions on the title raise the board's RowTitle_MouseDown / RowTitle_MouseUp /
' RowTitle_DoubleClick; dragging a title onto another row raises Row_RowDrop(source, target, part), part
' 1 = dropped on the upper half (before the target), 2 = the lower half (after it), unless the board's
' RowDragDropDisabled is set.
Imports System.Drawing
Imports System.Windows.Forms

Namespace PPControls

    Public Class Row
        Inherits Control

        Public Const DragFormat As String = "PPControls.Row"

        Private ReadOnly m_Columns As New List(Of RowColumn)
        Private m_ID As Long
        Private m_TitleText As String = ""
        Private m_SubTitleText As String = ""
        Private m_TitleBold As Boolean
        Private m_Weighting As Decimal = 1D
        Private m_ColumnColor1 As Color = Color.Transparent
        Private m_ColumnColor2 As Color = Color.Transparent
        Private m_IsDock As Boolean
        Private m_BlockTag As Object = ""
        Private m_BlockColor As Color = Color.Transparent
        Private m_BlockToolTip As String = ""
        Private m_TitleWidth As Integer = 150
        Private m_DownPoint As Point
        Private m_DownInTitle As Boolean
        Private m_DropPart As Byte

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
            AllowDrop = True
        End Sub

#Region "Values"

        ''' <summary>The employee's (or loan car's) ID.</summary>
        Public Property ID As Long
            Get
                Return m_ID
            End Get
            Set(value As Long)
                m_ID = value
                For Each rc As RowColumn In m_Columns
                    rc.ParentID = value
                Next
            End Set
        End Property

        Public Property TitleText As String
            Get
                Return m_TitleText
            End Get
            Set(value As String)
                m_TitleText = If(value, "")
                Invalidate()
            End Set
        End Property

        Public Property SubTitleText As String
            Get
                Return m_SubTitleText
            End Get
            Set(value As String)
                m_SubTitleText = If(value, "")
                Invalidate()
            End Set
        End Property

        ''' <summary>Bold title: the employee is clocked on.</summary>
        Public Property TitleBold As Boolean
            Get
                Return m_TitleBold
            End Get
            Set(value As Boolean)
                m_TitleBold = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The employee's weighting (charged hours per expected hour); 1 by default.</summary>
        Public Property Weighting As Decimal
            Get
                Return m_Weighting
            End Get
            Set(value As Decimal)
                m_Weighting = value
            End Set
        End Property

        ''' <summary>Own alternating day colours of the row (Transparent = the board's colours).</summary>
        Public Property ColumnColor1 As Color
            Get
                Return m_ColumnColor1
            End Get
            Set(value As Color)
                m_ColumnColor1 = value
                InvalidateColumns()
            End Set
        End Property

        Public Property ColumnColor2 As Color
            Get
                Return m_ColumnColor2
            End Get
            Set(value As Color)
                m_ColumnColor2 = value
                InvalidateColumns()
            End Set
        End Property

        ''' <summary>A dock row (not a person): drawn with a grey title area.</summary>
        Public Property IsDock As Boolean
            Get
                Return m_IsDock
            End Get
            Set(value As Boolean)
                m_IsDock = value
                Invalidate()
            End Set
        End Property

        ''' <summary>What the running non-chargeable task block stands for (the program keeps the task's ID).</summary>
        Public Property BlockTag As Object
            Get
                Return m_BlockTag
            End Get
            Set(value As Object)
                m_BlockTag = value
            End Set
        End Property

        ''' <summary>Colour of the running non-chargeable task (Transparent = none).</summary>
        Public Property BlockColor As Color
            Get
                Return m_BlockColor
            End Get
            Set(value As Color)
                m_BlockColor = value
                Invalidate()
            End Set
        End Property

        Public Property BlockToolTip As String
            Get
                Return m_BlockToolTip
            End Get
            Set(value As String)
                m_BlockToolTip = If(value, "")
                Dim oBoard As Board = OwnerBoard
                If oBoard IsNot Nothing Then oBoard.SetRowToolTip(Me, m_BlockToolTip)
            End Set
        End Property

        Friend Property TitleWidth As Integer
            Get
                Return m_TitleWidth
            End Get
            Set(value As Integer)
                If m_TitleWidth = value Then Exit Property
                m_TitleWidth = value
                Invalidate()
            End Set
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

#End Region

#Region "Columns"

        ''' <summary>The row's day cells in date order (a copy).</summary>
        Public ReadOnly Property Columns As List(Of RowColumn)
            Get
                Return New List(Of RowColumn)(m_Columns)
            End Get
        End Property

        Public ReadOnly Property ColumnCount As Integer
            Get
                Return m_Columns.Count
            End Get
        End Property

        ''' <summary>The day cell at position iIndex, counting from 1.</summary>
        Public Function Column(iIndex As Integer) As RowColumn
            If iIndex < 1 OrElse iIndex > m_Columns.Count Then Return Nothing
            Return m_Columns(iIndex - 1)
        End Function

        Public Function ColumnByDate(dDate As Date) As RowColumn
            For Each rc As RowColumn In m_Columns
                If rc.DayDate.Date = dDate.Date Then Return rc
            Next
            Return Nothing
        End Function

        Friend Sub ClearColumns()
            SuspendLayout()
            For Each rc As RowColumn In m_Columns
                Controls.Remove(rc)
                rc.ClearAll()
                rc.Dispose()
            Next
            m_Columns.Clear()
            ResumeLayout(False)
        End Sub

        Friend Sub AddColumn(rc As RowColumn)
            rc.ParentID = m_ID
            m_Columns.Add(rc)
            rc.Index = m_Columns.Count
            rc.Name = "RC" & m_ID & "_" & rc.DayDate.ToString("yyyyMMdd")
            Controls.Add(rc)
        End Sub

        ''' <summary>Places the day cells at the given x positions and widths (the header's columns).</summary>
        Friend Sub LayoutColumns(iTitleWidth As Integer, iLefts() As Integer, iWidths() As Integer)
            TitleWidth = iTitleWidth
            Dim h As Integer = Math.Max(1, ClientSize.Height - 1)
            For i As Integer = 0 To m_Columns.Count - 1
                If iLefts Is Nothing OrElse i > iLefts.Length - 1 Then
                    m_Columns(i).Visible = False
                Else
                    m_Columns(i).Visible = True
                    m_Columns(i).SetBounds(iLefts(i), 0, iWidths(i), h)
                End If
            Next
        End Sub

        Private Sub InvalidateColumns()
            For Each rc As RowColumn In m_Columns
                rc.Invalidate()
            Next
        End Sub

#End Region

#Region "Painting"

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim h As Integer = ClientSize.Height
            Dim oBoard As Board = OwnerBoard
            Dim bSmall As Boolean = oBoard IsNot Nothing AndAlso oBoard.SmallMode
            Dim rTitle As New Rectangle(0, 0, m_TitleWidth, h)

            Using br As New SolidBrush(If(m_IsDock, Color.FromArgb(235, 235, 235), BackColor))
                g.FillRectangle(br, rTitle)
            End Using

            ' A running non-chargeable task: coloured strip and tint.
            Dim iStrip As Integer = 0
            If m_BlockColor.A > 0 Then
                Using br As New SolidBrush(Color.FromArgb(70, m_BlockColor))
                    g.FillRectangle(br, rTitle)
                End Using
                Using br As New SolidBrush(m_BlockColor)
                    g.FillRectangle(br, 0, 0, 6, h)
                End Using
                iStrip = 6
            End If

            ' Drop marker for a dragged row.
            If m_DropPart > 0 Then
                Using p As New Pen(Color.Black, 3)
                    Dim y As Integer = If(m_DropPart = 1, 1, h - 2)
                    g.DrawLine(p, 0, y, ClientSize.Width, y)
                End Using
            End If

            Dim fTitle As Font = Font
            Dim bDispose As Boolean = False
            If m_TitleBold OrElse bSmall Then
                fTitle = New Font(Font.FontFamily, If(bSmall, Math.Max(6.5F, Font.Size - 1.5F), Font.Size), If(m_TitleBold, FontStyle.Bold, FontStyle.Regular))
                bDispose = True
            End If
            Dim fmt As TextFormatFlags = TextFormatFlags.Left Or TextFormatFlags.NoPrefix Or TextFormatFlags.EndEllipsis Or TextFormatFlags.SingleLine
            Dim xText As Integer = iStrip + 4
            Dim wText As Integer = Math.Max(0, m_TitleWidth - xText - 3)
            Using fSub As New Font(Font.FontFamily, Math.Max(6.0F, fTitle.Size - 1.5F))
                If m_SubTitleText <> "" AndAlso h >= fTitle.Height + fSub.Height Then
                    Dim yTop As Integer = (h - fTitle.Height - fSub.Height) \ 2
                    TextRenderer.DrawText(g, m_TitleText, fTitle, New Rectangle(xText, yTop, wText, fTitle.Height), ForeColor, fmt)
                    TextRenderer.DrawText(g, m_SubTitleText, fSub, New Rectangle(xText, yTop + fTitle.Height, wText, fSub.Height), Color.Gray, fmt)
                Else
                    TextRenderer.DrawText(g, m_TitleText, fTitle, New Rectangle(xText, 0, wText, h), ForeColor, fmt Or TextFormatFlags.VerticalCenter)
                End If
            End Using
            If bDispose Then fTitle.Dispose()

            g.DrawLine(Pens.Silver, m_TitleWidth - 1, 0, m_TitleWidth - 1, h)
            g.DrawLine(Pens.Silver, 0, h - 1, ClientSize.Width, h - 1)
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            For Each rc As RowColumn In m_Columns
                rc.Height = Math.Max(1, ClientSize.Height - 1)
            Next
        End Sub

#End Region

#Region "Mouse and row drag"

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            m_DownPoint = e.Location
            m_DownInTitle = e.X < m_TitleWidth
            Dim oBoard As Board = OwnerBoard
            If oBoard IsNot Nothing AndAlso m_DownInTitle Then oBoard.RaiseRowTitleMouseDown(Me, e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Dim bInTitle As Boolean = m_DownInTitle
            m_DownInTitle = False
            Dim oBoard As Board = OwnerBoard
            If oBoard IsNot Nothing AndAlso bInTitle Then oBoard.RaiseRowTitleMouseUp(Me, e)
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            Dim oBoard As Board = OwnerBoard
            If oBoard IsNot Nothing AndAlso PointToClient(Cursor.Position).X < m_TitleWidth Then oBoard.RaiseRowTitleDoubleClick(Me, e)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If Not m_DownInTitle OrElse (e.Button And MouseButtons.Left) = 0 Then Exit Sub
            Dim oBoard As Board = OwnerBoard
            If oBoard Is Nothing OrElse oBoard.RowDragDropDisabled Then Exit Sub
            Dim sz As Size = SystemInformation.DragSize
            If Math.Abs(e.Y - m_DownPoint.Y) < sz.Height AndAlso Math.Abs(e.X - m_DownPoint.X) < sz.Width Then Exit Sub
            m_DownInTitle = False
            DoDragDrop(New DataObject(DragFormat, Me), DragDropEffects.Move)
        End Sub

        Private Shared Function DraggedRow(oData As IDataObject) As Row
            If oData Is Nothing OrElse Not oData.GetDataPresent(DragFormat) Then Return Nothing
            Return TryCast(oData.GetData(DragFormat), Row)
        End Function

        Protected Overrides Sub OnDragEnter(e As DragEventArgs)
            MyBase.OnDragEnter(e)
            RowDragOver(e)
        End Sub

        Protected Overrides Sub OnDragOver(e As DragEventArgs)
            MyBase.OnDragOver(e)
            RowDragOver(e)
        End Sub

        Private Sub RowDragOver(e As DragEventArgs)
            Dim oSource As Row = DraggedRow(e.Data)
            If oSource Is Nothing OrElse oSource Is Me Then
                e.Effect = DragDropEffects.None
                SetDropPart(0)
                Exit Sub
            End If
            e.Effect = DragDropEffects.Move
            SetDropPart(PartAt(e))
        End Sub

        Private Function PartAt(e As DragEventArgs) As Byte
            Dim pt As Point = PointToClient(New Point(e.X, e.Y))
            Return If(pt.Y < ClientSize.Height \ 2, CByte(1), CByte(2))
        End Function

        Private Sub SetDropPart(b As Byte)
            If m_DropPart = b Then Exit Sub
            m_DropPart = b
            Invalidate()
        End Sub

        Protected Overrides Sub OnDragLeave(e As EventArgs)
            MyBase.OnDragLeave(e)
            SetDropPart(0)
        End Sub

        Protected Overrides Sub OnDragDrop(e As DragEventArgs)
            MyBase.OnDragDrop(e)
            SetDropPart(0)
            Dim oSource As Row = DraggedRow(e.Data)
            If oSource Is Nothing OrElse oSource Is Me Then Exit Sub
            Dim oBoard As Board = OwnerBoard
            If oBoard IsNot Nothing Then oBoard.RaiseRowRowDrop(oSource, Me, PartAt(e))
        End Sub

#End Region

    End Class

End Namespace
