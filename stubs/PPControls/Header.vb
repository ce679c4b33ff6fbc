' Replaces PPControls.Header from the maker's own control library (not available): WORKING REPLACEMENT.
' Written from the program's calls only (cBoard.InitBoard / RefreshHeader / RefreshRows / RefreshTasks /
' RefreshDailyStats, fBoard, fBoard.InitializeComponent.Designer, cLoanCarsBoard, fLoanCarBoard(.Designer)).
'
' The date header above the board: the title (month) at the left (TitleLabel, as wide as the board's row
' titles) and one HeaderColumn per day with the day's title, due in / due out links and an hour scale.
' AddColumn keeps, per day, the working time (ColumnInfo(date): "StartTime", "EndTime" as dates,
' "Hours", "Title") that Board.SetColumns and the loan car board read; DateStart / DateEnd give the first
' and last day as "yyyy-MM-dd" (the program puts them into SQL). ResizeColumns spreads the days over the
' width; a linked Board then lines them up exactly with its day cells (ApplyLayout). ShowColumns hides
' the days while they are rebuilt. The header also shows the board's cross hair with the time under the
' mouse.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace PPControls

    Public Class Header
        Inherits UserControl

        Public Event Column_DueInClick(SourceHeaderColumn As HeaderColumn, e As LinkLabelLinkClickedEventArgs)
        Public Event Column_DueOutClick(SourceHeaderColumn As HeaderColumn, e As LinkLabelLinkClickedEventArgs)

        Private ReadOnly m_TitleLabel As New Label
        Private ReadOnly m_Columns As New List(Of HeaderColumn)
        Private ReadOnly m_ColumnInfo As New Dictionary(Of Date, Dictionary(Of String, Object))
        Private ReadOnly m_CrossHair As New CrossHair

        Private m_SmallMode As Boolean
        Private m_ShrinkToFit As Boolean = True
        Private m_ShowColumns As Boolean = True
        Private m_ShortcutHours As Boolean
        Private m_ColumnColor1 As Color = Color.FromArgb(240, 240, 240)
        Private m_ColumnColor2 As Color = Color.White

        Private m_TitleWidth As Integer = 160
        Private m_Lefts() As Integer = {}
        Private m_Widths() As Integer = {}
        Private m_ScrollX As Integer

        Public Sub New()
            DoubleBuffered = True
            BackColor = Color.WhiteSmoke
            With m_TitleLabel
                .AutoSize = False
                .TextAlign = ContentAlignment.MiddleLeft
                .Padding = New Padding(4, 0, 0, 0)
                .AutoEllipsis = True
                .BackColor = Color.Transparent
            End With
            Controls.Add(m_TitleLabel)
            UpdateTitleFont()
        End Sub

#Region "Settings"

        Public Property SmallMode As Boolean
            Get
                Return m_SmallMode
            End Get
            Set(value As Boolean)
                m_SmallMode = value
                m_TitleWidth = If(value, 120, 160)
                ResizeColumns()
            End Set
        End Property

        Public Property ShrinkToFit As Boolean
            Get
                Return m_ShrinkToFit
            End Get
            Set(value As Boolean)
                m_ShrinkToFit = value
            End Set
        End Property

        ''' <summary>Shows or hides the day columns (hidden while they are rebuilt).</summary>
        Public Property ShowColumns As Boolean
            Get
                Return m_ShowColumns
            End Get
            Set(value As Boolean)
                m_ShowColumns = value
                For Each hc As HeaderColumn In m_Columns
                    hc.Visible = value
                Next
            End Set
        End Property

        ''' <summary>Short hour marks ("8" instead of "8:00") for long periods.</summary>
        Public Property ShortcutHours As Boolean
            Get
                Return m_ShortcutHours
            End Get
            Set(value As Boolean)
                m_ShortcutHours = value
                For Each hc As HeaderColumn In m_Columns
                    hc.Invalidate()
                Next
            End Set
        End Property

        Public Property ColumnColor1 As Color
            Get
                Return m_ColumnColor1
            End Get
            Set(value As Color)
                m_ColumnColor1 = value
                RecolourColumns()
            End Set
        End Property

        Public Property ColumnColor2 As Color
            Get
                Return m_ColumnColor2
            End Get
            Set(value As Color)
                m_ColumnColor2 = value
                RecolourColumns()
            End Set
        End Property

        ''' <summary>The title at the left (the program writes the month into it).</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property TitleLabel As Label
            Get
                Return m_TitleLabel
            End Get
        End Property

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property CrossHair As CrossHair
            Get
                Return m_CrossHair
            End Get
        End Property

#End Region

#Region "Columns"

        ''' <summary>The day columns in date order (a copy).</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property Columns As List(Of HeaderColumn)
            Get
                Return New List(Of HeaderColumn)(m_Columns)
            End Get
        End Property

        ''' <summary>Per day: "StartTime" and "EndTime" (dates with the time), "Hours", "Title".</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property ColumnInfo As Dictionary(Of Date, Dictionary(Of String, Object))
            Get
                Return m_ColumnInfo
            End Get
        End Property

        ''' <summary>The first day as "yyyy-MM-dd" ("" without columns).</summary>
        <Browsable(False)>
        Public ReadOnly Property DateStart As String
            Get
                If m_Columns.Count = 0 Then Return ""
                Return m_Columns(0).DayDate.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture)
            End Get
        End Property

        ''' <summary>The last day as "yyyy-MM-dd" ("" without columns).</summary>
        <Browsable(False)>
        Public ReadOnly Property DateEnd As String
            Get
                If m_Columns.Count = 0 Then Return ""
                Return m_Columns(m_Columns.Count - 1).DayDate.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture)
            End Get
        End Property

        Public Sub ClearColumns()
            HideCrossHair()
            SuspendLayout()
            For Each hc As HeaderColumn In m_Columns
                Controls.Remove(hc)
                hc.Dispose()
            Next
            m_Columns.Clear()
            m_ColumnInfo.Clear()
            ResumeLayout(False)
        End Sub

        ''' <summary>
        ''' Adds a day: its date, start and end of work (times as text or dates), its title and the
        ''' due in / due out link texts.
        ''' </summary>
        Public Sub AddColumn(dDayDate As Date, oWorkFrom As Object, oWorkTo As Object, sTitle As String, Optional sDueInText As String = "", Optional sDueOutText As String = "")
            Dim tsFrom As TimeSpan = Board.ToTime(oWorkFrom, New TimeSpan(8, 0, 0))
            Dim tsTo As TimeSpan = Board.ToTime(oWorkTo, New TimeSpan(17, 0, 0))
            If tsTo < tsFrom Then tsTo = tsFrom

            Dim hc As New HeaderColumn With {.Font = Font, .Visible = m_ShowColumns}
            hc.DayDate = dDayDate.Date
            hc.TitleText = sTitle
            hc.StartTime = tsFrom
            hc.EndTime = tsTo
            hc.Index = m_Columns.Count + 1
            m_Columns.Add(hc)
            Controls.Add(hc)
            hc.DueInText = sDueInText
            hc.DueOutText = sDueOutText
            hc.UpdateColors()

            Dim info As New Dictionary(Of String, Object)
            info("StartTime") = dDayDate.Date.Add(tsFrom)
            info("EndTime") = dDayDate.Date.Add(tsTo)
            info("Hours") = hc.Hours
            info("Title") = sTitle
            m_ColumnInfo(dDayDate.Date) = info
        End Sub

        ''' <summary>Spreads the days over the width to the right of the title.</summary>
        Public Sub ResizeColumns()
            Dim n As Integer = m_Columns.Count
            Dim lefts(n - 1) As Integer
            Dim widths(n - 1) As Integer
            If n > 0 Then
                Dim dColW As Double = Math.Max(1, ClientSize.Width - m_TitleWidth) / n
                For i As Integer = 0 To n - 1
                    lefts(i) = m_TitleWidth + CInt(Math.Floor(i * dColW))
                    widths(i) = m_TitleWidth + CInt(Math.Floor((i + 1) * dColW)) - lefts(i)
                Next
            End If
            ApplyLayout(m_TitleWidth, lefts, widths, 0)
        End Sub

        ''' <summary>Places the days at the given positions (the board's day cells), scrolled by iScrollX.</summary>
        Friend Sub ApplyLayout(iTitleWidth As Integer, iLefts() As Integer, iWidths() As Integer, iScrollX As Integer)
            m_TitleWidth = iTitleWidth
            m_Lefts = iLefts
            m_Widths = iWidths
            m_ScrollX = iScrollX
            m_TitleLabel.SetBounds(0, 0, m_TitleWidth, ClientSize.Height)
            For i As Integer = 0 To m_Columns.Count - 1
                If i <= m_Lefts.Length - 1 Then
                    m_Columns(i).SetBounds(m_Lefts(i) + m_ScrollX, 0, m_Widths(i), ClientSize.Height)
                End If
            Next
            m_TitleLabel.BringToFront()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            If m_Lefts.Length = m_Columns.Count AndAlso m_Columns.Count > 0 Then
                ApplyLayout(m_TitleWidth, m_Lefts, m_Widths, m_ScrollX)
            Else
                ResizeColumns()
            End If
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            UpdateTitleFont()
        End Sub

        Private Sub UpdateTitleFont()
            m_TitleLabel.Font = New Font(Font.FontFamily, Font.Size + 1.5F, FontStyle.Bold)
        End Sub

        Private Sub RecolourColumns()
            For Each hc As HeaderColumn In m_Columns
                hc.UpdateColors()
            Next
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.DrawLine(Pens.Silver, 0, ClientSize.Height - 1, ClientSize.Width, ClientSize.Height - 1)
        End Sub

#End Region

#Region "Cross hair and events"

        ''' <summary>Shows the cross hair at x (header coordinates) with the time under the mouse.</summary>
        Friend Sub ShowCrossHair(x As Integer, tsTime As TimeSpan)
            InvalidateCrossHair()
            m_CrossHair.X = x
            m_CrossHair.Time = tsTime
            m_CrossHair.Visible = True
            InvalidateCrossHair()
        End Sub

        Friend Sub HideCrossHair()
            If Not m_CrossHair.Visible Then Exit Sub
            InvalidateCrossHair()
            m_CrossHair.Visible = False
        End Sub

        Private Sub InvalidateCrossHair()
            If Not m_CrossHair.Visible Then Exit Sub
            Dim r As Rectangle = m_CrossHair.Bounds(ClientSize.Height, Font)
            For Each hc As HeaderColumn In m_Columns
                If hc.Bounds.IntersectsWith(r) Then
                    Dim rLocal As Rectangle = r
                    rLocal.Offset(-hc.Left, 0)
                    hc.Invalidate(rLocal)
                End If
            Next
        End Sub

        Friend Sub RaiseDueInClick(hc As HeaderColumn, e As LinkLabelLinkClickedEventArgs)
            RaiseEvent Column_DueInClick(hc, e)
        End Sub

        Friend Sub RaiseDueOutClick(hc As HeaderColumn, e As LinkLabelLinkClickedEventArgs)
            RaiseEvent Column_DueOutClick(hc, e)
        End Sub

#End Region

    End Class

End Namespace
