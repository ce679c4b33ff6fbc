' Replaces the GeckoFx browser control (Gecko.GeckoWebBrowser and its event arguments): PLAIN STAND-IN.
' It renders no page and runs no script. Navigate(url) raises Navigating (a handler may Cancel), then,
' once the message loop runs, DocumentCompleted for an address it can open (http, https, about, data,
' an existing file) or NavigationError for one it cannot. The control paints the address it was sent to
' and what became of it. Keys pressed in it are raised as DomKeyDown, as the page's DOM would.

Imports System.ComponentModel
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports Gecko.Events

Namespace Gecko

    Public Class GeckoWebBrowser
        Inherits Control

        Private Enum LoadState
            None
            Loading
            Completed
            Failed
        End Enum

        Private WithEvents tmrLoad As New Timer() With {.Interval = 50}
        Private oPendingUri As Uri
        Private eState As LoadState = LoadState.None
        Private sAddress As String = ""
        Private oDefaultMenu As ContextMenuStrip

        ''' <summary>Raised before a navigation starts; setting Cancel stops it.</summary>
        Public Event Navigating As EventHandler(Of GeckoNavigatingEventArgs)
        ''' <summary>Raised when the address was opened.</summary>
        Public Event DocumentCompleted As EventHandler(Of GeckoDocumentCompletedEventArgs)
        ''' <summary>Raised when the address could not be opened.</summary>
        Public Event NavigationError As EventHandler(Of GeckoNavigationErrorEventArgs)
        ''' <summary>Raised when a page asks for a new window. Without a page engine no page asks.</summary>
        Public Event CreateWindow As EventHandler(Of GeckoCreateWindowEventArgs)
        ''' <summary>Raised for a key pressed while the browser has the focus.</summary>
        Public Event DomKeyDown As EventHandler(Of DomKeyEventArgs)

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            BackColor = Color.White
            ForeColor = Color.DimGray
            TabStop = True
        End Sub

        ''' <summary>True hides the browser's own right-click menu.</summary>
        <DefaultValue(False)>
        Public Property NoDefaultContextMenu As Boolean

        ''' <summary>The address last navigated to (Nothing before the first one).</summary>
        <Browsable(False)>
        Public ReadOnly Property Url As Uri

        Public Sub Navigate(ByVal url As String)
            If url Is Nothing Then Exit Sub
            url = url.Trim()
            If url = "" Then Exit Sub
            ' A javascript: address runs script in the current page; there is no script engine, and the
            ' page stays as it is.
            If url.StartsWith("javascript:", StringComparison.OrdinalIgnoreCase) Then Exit Sub

            Dim oUri As Uri = Nothing
            If Not Uri.TryCreate(url, UriKind.Absolute, oUri) Then
                ' A bare host name is taken as a web address, as a browser's address fix-up does.
                If Not Uri.TryCreate("http://" & url, UriKind.Absolute, oUri) OrElse url.Contains(" ") Then oUri = Nothing
            End If
            If oUri Is Nothing Then
                oPendingUri = Nothing
                sAddress = url
                eState = LoadState.Failed
                Invalidate()
                RaiseEvent NavigationError(Me, New GeckoNavigationErrorEventArgs(url))
                Exit Sub
            End If

            Dim eNavigating As New GeckoNavigatingEventArgs(oUri)
            RaiseEvent Navigating(Me, eNavigating)
            If eNavigating.Cancel Then Exit Sub

            _Url = oUri
            sAddress = oUri.OriginalString
            oPendingUri = oUri
            eState = LoadState.Loading
            Invalidate()
            ' The outcome is reported from the message loop, after the caller has finished setting up
            ' (a form navigates in its Init before it is shown).
            tmrLoad.Stop()
            tmrLoad.Start()
        End Sub

        Public Sub Reload()
            If Url Is Nothing Then Exit Sub
            Navigate(Url.OriginalString)
        End Sub

        Private Sub tmrLoad_Tick(sender As Object, e As EventArgs) Handles tmrLoad.Tick
            tmrLoad.Stop()
            Dim oUri As Uri = oPendingUri
            oPendingUri = Nothing
            If oUri Is Nothing Then Exit Sub
            If CanOpen(oUri) Then
                eState = LoadState.Completed
                Invalidate()
                RaiseEvent DocumentCompleted(Me, New GeckoDocumentCompletedEventArgs(oUri))
            Else
                eState = LoadState.Failed
                Invalidate()
                RaiseEvent NavigationError(Me, New GeckoNavigationErrorEventArgs(oUri.OriginalString))
            End If
        End Sub

        Private Shared Function CanOpen(ByVal oUri As Uri) As Boolean
            Select Case oUri.Scheme.ToLowerInvariant()
                Case "http", "https", "about", "data"
                    Return True
                Case "file"
                    Return File.Exists(oUri.LocalPath) OrElse Directory.Exists(oUri.LocalPath)
                Case Else
                    Return False
            End Select
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim sText As String
            Select Case eState
                Case LoadState.Loading
                    sText = "Loading" & vbCrLf & sAddress
                Case LoadState.Completed
                    sText = sAddress & vbCrLf & vbCrLf & "(pages are not displayed by this browser)"
                Case LoadState.Failed
                    sText = "This address could not be opened" & vbCrLf & sAddress
                Case Else
                    sText = ""
            End Select
            If sText = "" Then Exit Sub
            Dim rText As Rectangle = ClientRectangle
            rText.Inflate(-8, -8)
            TextRenderer.DrawText(e.Graphics, sText, Font, rText, ForeColor,
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak Or TextFormatFlags.NoPrefix)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If CanFocus Then Focus()
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If e.Button <> MouseButtons.Right OrElse NoDefaultContextMenu OrElse ContextMenuStrip IsNot Nothing Then Exit Sub
            If oDefaultMenu Is Nothing Then
                oDefaultMenu = New ContextMenuStrip()
                oDefaultMenu.Items.Add("Reload", Nothing, Sub() Reload())
                oDefaultMenu.Items.Add("Copy address", Nothing, Sub() If Url IsNot Nothing Then Clipboard.SetText(Url.OriginalString))
            End If
            oDefaultMenu.Items(0).Enabled = Url IsNot Nothing
            oDefaultMenu.Items(1).Enabled = Url IsNot Nothing
            oDefaultMenu.Show(Me, e.Location)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            RaiseEvent DomKeyDown(Me, New DomKeyEventArgs(CUInt(e.KeyValue)))
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                tmrLoad.Stop()
                tmrLoad.Dispose()
                If oDefaultMenu IsNot Nothing Then oDefaultMenu.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

    End Class

    ''' <summary>A page's request for a new window; Cancel refuses it.</summary>
    Public Class GeckoCreateWindowEventArgs
        Inherits CancelEventArgs

        Public Sub New(ByVal uri As String)
            Me.Uri = uri
        End Sub

        Public ReadOnly Property Uri As String
    End Class

    ''' <summary>A key pressed in the page. KeyCode is the DOM key code (F5 is 116).</summary>
    Public Class DomKeyEventArgs
        Inherits EventArgs

        Public Sub New(ByVal keyCode As UInteger)
            Me.KeyCode = keyCode
        End Sub

        Public ReadOnly Property KeyCode As UInteger
    End Class

End Namespace

Namespace Gecko.Events

    Public Class GeckoNavigatingEventArgs
        Inherits CancelEventArgs

        Public Sub New(ByVal uri As Uri)
            Me.Uri = uri
        End Sub

        Public ReadOnly Property Uri As Uri
    End Class

    Public Class GeckoDocumentCompletedEventArgs
        Inherits EventArgs

        Public Sub New(ByVal uri As Uri)
            Me.Uri = uri
        End Sub

        Public ReadOnly Property Uri As Uri
    End Class

    Public Class GeckoNavigationErrorEventArgs
        Inherits EventArgs

        Public Sub New(ByVal uri As String)
            Me.Uri = uri
        End Sub

        Public ReadOnly Property Uri As String
    End Class

End Namespace
