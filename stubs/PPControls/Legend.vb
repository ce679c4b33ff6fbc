' Replaces PPControls.Legend from the maker's own control library (not available): WORKING REPLACEMENT.
' Written from the program's calls only (cBoard.RefreshLegend, fBoard (Legend_ToggleClick,
' HighlightItem, SmallMode, Height), fBoardJobs, cLoanCarsBoard.RefreshLegend, fLoanCarBoard(.Designer)).
'
' The colour key under the board: AddLegend(sub task ID, colour, label) adds an item to its LegendHolder,
' HighlightItem(sub task ID) marks the item of the task under the mouse (0 = none), ClearAll empties it.
' A toggle button at the left shows ToggleValue (the program switches between productive "P" and admin
' "A" tasks) and raises ToggleClick(value) when clicked; it shows only when a form handles ToggleClick.
' The legend grows to fit its lines of items (within MaximumSize); SmallMode uses a smaller font;
' OffsetX moves the items right (to line them up with the board's days).
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace PPControls

    Public Class Legend
        Inherits UserControl

        Public Event ToggleClick(value As String)

        Private ReadOnly m_Toggle As New Label
        Private ReadOnly m_Holder As New LegendHolder
        Private m_SmallMode As Boolean
        Private m_OffsetX As Decimal
        Private m_ToggleValue As String = "P"

        Public Sub New()
            DoubleBuffered = True
            BackColor = Color.White
            With m_Toggle
                .AutoSize = False
                .TextAlign = ContentAlignment.MiddleCenter
                .BackColor = Color.DimGray
                .ForeColor = Color.White
                .Cursor = Cursors.Hand
                .Text = m_ToggleValue
                .Visible = False
            End With
            AddHandler m_Toggle.Click, AddressOf Toggle_Click
            m_Holder.BackColor = Color.White
            Controls.Add(m_Holder)
            Controls.Add(m_Toggle)
            UpdateFonts()
        End Sub

        Public Property SmallMode As Boolean
            Get
                Return m_SmallMode
            End Get
            Set(value As Boolean)
                m_SmallMode = value
                UpdateFonts()
                m_Holder.SmallMode = value
                LayoutLegend()
            End Set
        End Property

        ''' <summary>Distance of the items from the left edge (at least past the toggle).</summary>
        Public Property OffsetX As Decimal
            Get
                Return m_OffsetX
            End Get
            Set(value As Decimal)
                m_OffsetX = value
                LayoutLegend()
            End Set
        End Property

        ''' <summary>The text of the toggle button.</summary>
        Public Property ToggleValue As String
            Get
                Return m_ToggleValue
            End Get
            Set(value As String)
                m_ToggleValue = If(value, "")
                m_Toggle.Text = m_ToggleValue
            End Set
        End Property

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property Holder As LegendHolder
            Get
                Return m_Holder
            End Get
        End Property

        Public Sub ClearAll()
            m_Holder.Clear()
            LayoutLegend()
        End Sub

        Public Sub AddLegend(lID As Long, cColor As Color, sText As String)
            m_Holder.AddItem(lID, cColor, sText)
            LayoutLegend()
        End Sub

        ''' <summary>Highlights the item of the sub task lID (0 = none).</summary>
        Public Sub HighlightItem(lID As Long)
            m_Holder.HighlightedID = lID
        End Sub

        Private Sub Toggle_Click(sender As Object, e As EventArgs)
            RaiseEvent ToggleClick(m_ToggleValue)
        End Sub

        Private Sub UpdateFonts()
            Dim f As New Font(Font.FontFamily, If(m_SmallMode, Math.Max(6.5F, Font.Size - 1.5F), Font.Size))
            m_Holder.Font = f
            m_Toggle.Font = New Font(f, FontStyle.Bold)
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            UpdateFonts()
            LayoutLegend()
        End Sub

        ''' <summary>Places the toggle and the items, and fits the height to the items' lines.</summary>
        Private Sub LayoutLegend()
            Dim bToggle As Boolean = ToggleClickEvent IsNot Nothing
            m_Toggle.Visible = bToggle
            Dim iToggle As Integer = If(bToggle, m_Holder.Font.Height + 10, 0)
            Dim x As Integer = Math.Max(CInt(m_OffsetX), If(bToggle, iToggle + 6, 0))
            Dim w As Integer = Math.Max(10, ClientSize.Width - x)
            Dim hNeeded As Integer = m_Holder.LayoutItems(w) + Padding.Vertical

            If Dock = DockStyle.Top OrElse Dock = DockStyle.Bottom Then
                Dim hMax As Integer = If(MaximumSize.Height > 0, MaximumSize.Height, Integer.MaxValue)
                Dim hNew As Integer = Math.Max(Math.Max(MinimumSize.Height, iToggle + 4), Math.Min(hMax, hNeeded))
                If Height <> hNew Then Height = hNew
            End If

            m_Toggle.SetBounds(3, 2, iToggle, Math.Min(iToggle, Math.Max(1, ClientSize.Height - 4)))
            m_Holder.SetBounds(x, 0, w, ClientSize.Height)
            m_Holder.Invalidate()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            LayoutLegend()
        End Sub

        Protected Overrides Sub OnDockChanged(e As EventArgs)
            MyBase.OnDockChanged(e)
            LayoutLegend()
        End Sub

        Protected Overrides Sub OnVisibleChanged(e As EventArgs)
            MyBase.OnVisibleChanged(e)
            LayoutLegend()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.DrawLine(Pens.Silver, 0, 0, ClientSize.Width, 0)
        End Sub

    End Class

End Namespace
