' Replaces PPControls.HeaderColumn from the maker's own control library (not available): WORKING REPLACEMENT.
' Written from the program's calls only (cBoard.RefreshHeader, fBoard Header_Column_DueInClick /
' Header_Column_DueOutClick).
'
' One day of the board's Header: the day's title ("Mon, 3 Jun"), the links with the number of jobs due in
' and due out that day (DueInText / DueOutText; a click raises the header's Column_DueInClick /
' Column_DueOutClick with this column) and an hour scale of the working day along the bottom (short
' hour marks when the header's ShortcutHours is set), plus the board's cross hair.
Imports System.Drawing
Imports System.Windows.Forms

Namespace PPControls

    Public Class HeaderColumn
        Inherits Control

        Private ReadOnly m_lnkIn As New LinkLabel
        Private ReadOnly m_lnkOut As New LinkLabel
        Private m_DayDate As Date
        Private m_TitleText As String = ""
        Private m_StartTime As TimeSpan = New TimeSpan(8, 0, 0)
        Private m_EndTime As TimeSpan = New TimeSpan(17, 0, 0)
        Private m_Index As Integer

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            For Each lnk As LinkLabel In {m_lnkIn, m_lnkOut}
                lnk.AutoSize = False
                lnk.Visible = False
                lnk.BackColor = Color.Transparent
                lnk.LinkBehavior = LinkBehavior.HoverUnderline
                lnk.Padding = New Padding(0)
                lnk.Margin = New Padding(0)
                Controls.Add(lnk)
            Next
            AddHandler m_lnkIn.LinkClicked, AddressOf LinkIn_Clicked
            AddHandler m_lnkOut.LinkClicked, AddressOf LinkOut_Clicked
        End Sub

        Public Property DayDate As Date
            Get
                Return m_DayDate
            End Get
            Set(value As Date)
                m_DayDate = value
                Invalidate()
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

        ''' <summary>Jobs due in that day (link text; empty hides the link).</summary>
        Public Property DueInText As String
            Get
                Return m_lnkIn.Text
            End Get
            Set(value As String)
                m_lnkIn.Text = If(value, "")
                m_lnkIn.Visible = (m_lnkIn.Text <> "")
                LayoutLinks()
            End Set
        End Property

        ''' <summary>Jobs due out that day (link text; empty hides the link).</summary>
        Public Property DueOutText As String
            Get
                Return m_lnkOut.Text
            End Get
            Set(value As String)
                m_lnkOut.Text = If(value, "")
                m_lnkOut.Visible = (m_lnkOut.Text <> "")
                LayoutLinks()
            End Set
        End Property

        Public Property StartTime As TimeSpan
            Get
                Return m_StartTime
            End Get
            Set(value As TimeSpan)
                m_StartTime = value
                Invalidate()
            End Set
        End Property

        Public Property EndTime As TimeSpan
            Get
                Return m_EndTime
            End Get
            Set(value As TimeSpan)
                m_EndTime = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Working hours of the day (EndTime - StartTime).</summary>
        Public ReadOnly Property Hours As Decimal
            Get
                Return Math.Max(0D, CDec(Math.Round((m_EndTime - m_StartTime).TotalHours, 2)))
            End Get
        End Property

        ''' <summary>Position among the header's columns, counting from 1.</summary>
        Public Property Index As Integer
            Get
                Return m_Index
            End Get
            Set(value As Integer)
                m_Index = value
            End Set
        End Property

        Private ReadOnly Property OwnerHeader As Header
            Get
                Return TryCast(Parent, Header)
            End Get
        End Property

        Private Sub LinkIn_Clicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
            Dim h As Header = OwnerHeader
            If h IsNot Nothing Then h.RaiseDueInClick(Me, e)
        End Sub

        Private Sub LinkOut_Clicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
            Dim h As Header = OwnerHeader
            If h IsNot Nothing Then h.RaiseDueOutClick(Me, e)
        End Sub

        Private Sub LayoutLinks()
            For Each lnk As LinkLabel In {m_lnkIn, m_lnkOut}
                If lnk.Text <> "" Then lnk.Size = TextRenderer.MeasureText(lnk.Text, lnk.Font) + New Size(2, 0)
            Next
            Dim x As Integer = ClientSize.Width - 3
            If m_lnkOut.Text <> "" Then
                x -= m_lnkOut.Width
                m_lnkOut.Location = New Point(x, 2)
                x -= 4
            End If
            If m_lnkIn.Text <> "" Then
                x -= m_lnkIn.Width
                m_lnkIn.Location = New Point(x, 2)
            End If
            Invalidate()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            LayoutLinks()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            Dim fLink As New Font(Font.FontFamily, Math.Max(6.5F, Font.Size - 1.0F))
            m_lnkIn.Font = fLink
            m_lnkOut.Font = fLink
            LayoutLinks()
        End Sub

        ''' <summary>Background: the header's alternating colours, today in light yellow.</summary>
        Friend Sub UpdateColors()
            Dim oHeader As Header = OwnerHeader
            Dim cBack As Color = Color.White
            If oHeader IsNot Nothing Then cBack = If(m_Index Mod 2 = 1, oHeader.ColumnColor1, oHeader.ColumnColor2)
            If m_DayDate.Date = Date.Today Then cBack = Color.FromArgb(255, 250, 215)
            If cBack.A < 255 Then cBack = Color.White
            BackColor = cBack
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim w As Integer = ClientSize.Width
            Dim h As Integer = ClientSize.Height
            Dim oHeader As Header = OwnerHeader

            Using br As New SolidBrush(BackColor)
                g.FillRectangle(br, ClientRectangle)
            End Using

            ' Title at the top left, beside the links.
            Dim xLinks As Integer = w
            If m_lnkIn.Text <> "" Then xLinks = Math.Min(xLinks, m_lnkIn.Left)
            If m_lnkOut.Text <> "" Then xLinks = Math.Min(xLinks, m_lnkOut.Left)
            Using fBold As New Font(Font, FontStyle.Bold)
                TextRenderer.DrawText(g, m_TitleText, fBold, New Rectangle(3, 1, Math.Max(0, xLinks - 5), fBold.Height + 2), ForeColor,
                                      TextFormatFlags.Left Or TextFormatFlags.NoPrefix Or TextFormatFlags.EndEllipsis Or TextFormatFlags.SingleLine)
            End Using

            ' Hour scale along the bottom.
            Dim dHours As Double = (m_EndTime - m_StartTime).TotalHours
            Using fScale As New Font(Font.FontFamily, Math.Max(6.0F, Font.Size - 2.0F))
                Dim iScaleH As Integer = fScale.Height
                If dHours > 0 AndAlso h >= iScaleH + 14 Then
                    Dim bShort As Boolean = oHeader IsNot Nothing AndAlso oHeader.ShortcutHours
                    Dim iFirst As Integer = CInt(Math.Ceiling(m_StartTime.TotalHours))
                    Dim iLast As Integer = CInt(Math.Floor(m_EndTime.TotalHours))
                    Dim dPx As Double = w / dHours
                    Dim iLabelW As Integer = TextRenderer.MeasureText(If(bShort, "00", "00:00"), fScale).Width
                    Dim iEvery As Integer = Math.Max(1, CInt(Math.Ceiling((iLabelW + 2) / Math.Max(1, dPx))))
                    For iHour As Integer = iFirst To iLast
                        Dim x As Integer = CInt((iHour - m_StartTime.TotalHours) * dPx)
                        g.DrawLine(Pens.DarkGray, x, h - 4, x, h)
                        If (iHour - iFirst) Mod iEvery = 0 AndAlso x > 0 AndAlso x < w - 4 Then
                            Dim sHour As String = If(bShort, CStr(iHour), iHour & ":00")
                            TextRenderer.DrawText(g, sHour, fScale, New Rectangle(x - iLabelW \ 2, h - 4 - iScaleH, iLabelW, iScaleH), Color.DimGray,
                                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.NoPadding Or TextFormatFlags.NoPrefix)
                        End If
                    Next
                End If
            End Using

            g.DrawLine(Pens.Silver, 0, 0, 0, h)
            g.DrawLine(Pens.Silver, 0, h - 1, w, h - 1)

            If oHeader IsNot Nothing Then oHeader.CrossHair.Draw(g, Left, h, Font)
        End Sub

    End Class

End Namespace
