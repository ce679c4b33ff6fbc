' Shared Windows Forms helpers for opening job forms and message boxes, shutting down, remembering
' layout, finding controls, computing positions, animating moves and handling attendance notes.
' Layout is stored per user in the registry: LoadFormPos/SaveFormPos use value names made from the
' form name plus a suffix, and the splitter pair uses the form name, an underscore and the
' splitter name. Date periods flow from a menu click through UpdateDatePeriod into GetDates and
' CurrentPayPeriod, then SaveDateTemplate records the choice in DateTemplates.
' SetDateTemplateDefaults reads that choice back when the form loads. The Working flag guards
' ValidateSplitterMove against nested calls.
Option Strict Off
Option Explicit On

Imports XsysConverter.cConverter
Imports Microsoft.Win32
Imports PPControls
Imports System.Threading

Module mForms
  ''' <summary>
  ''' Re-entry guard for ValidateSplitterMove. That method sets SplitterDistance, which may fire
  ''' further splitter events, and any nested call made while this is True returns immediately.
  ''' </summary>
  Private Working As Boolean

  Public EasingTimer As System.Threading.Timer

#Region "Usercontrol Dictionaries"
  ''' <summary>
  ''' In-memory record of each form's last chosen date period, keyed by Form.Name, so all instances
  ''' of a form with the same name share one entry. SaveDateTemplate writes it and
  ''' SetDateTemplateDefaults reads it; nothing in this module stores it anywhere else.
  ''' </summary>
  Public DateTemplates As New Dictionary(Of String, FormDateTemplate)

  ''' <summary>
  ''' One remembered date selection: the menu item chosen and the From and To dates the pickers held
  ''' at that moment.
  ''' </summary>
  Structure FormDateTemplate
    Dim DateMenuItem As ToolStripMenuItem '-REMOVE ICON FROM WHICHEVER ITEM IS CLICKED
    Dim DateFrom As Date
    Dim DateTo As Date
  End Structure
#End Region

#Region "Shortcuts"
  ''' <summary>
  ''' Holds each job form while its Edit call runs, keyed by the form's window handle as text.
  ''' </summary>
  Public OpenJobFormCollection As New Collection '-USED TO PASS CUSTOMER OVERIDE VALUES WHEN CREATE A NEW JOB THROUGH FINVOICES

  ''' <summary>
  ''' Creates a new job form, registers it in OpenJobFormCollection and returns the ID that Edit
  ''' yields. Reading Handle forces the window handle to be created, which gives a unique key before
  ''' Edit runs.
  ''' </summary>
  Public Function OpenJobForm(lJobID As Long, Optional ByRef fOwner As Form = Nothing, Optional oStartupTab As JobStartupTab = JobStartupTab.Details) As Long
    Dim fJob As New fJob
    Dim sKey As String = fJob.Handle.ToString
    OpenJobFormCollection.Add(fJob, sKey)

    Dim lID As Long = fJob.Edit(lJobID, fOwner, oStartupTab)
    ' Runs only after Edit returns, so the form is in the collection just for the duration of that
    ' call.
    OpenJobFormCollection.Remove(sKey)
    Return lID
  End Function

  ''' <summary>
  ''' Wraps fMsgBox.ShowMessage with defaulting rules and returns that call's string result
  ''' unchanged.
  ''' </summary>
  Public Function Msg(Optional sText As String = "",
                      Optional sTitle As String = "",
                      Optional iIcon As MsgIcon = MsgIcon.None,
                      Optional sButtons As String = "Ok",
                      Optional iTimeoutSeconds As Integer = 0,
                      Optional bShowModal As Boolean = True,
                      Optional CallbackFunction As fMsgBox.MsgBoxCallBack = Nothing,
                      Optional CallbackParam As Object = Nothing) As String

    Dim fBox As New fMsgBox
    ' Raises error 101 when both text and title are empty, before any box is shown; either one
    ' alone is enough.
    If sText = "" And sTitle = "" Then
      Err.Raise(101, , "Message box initialisation failed. Not enough parameters specified.")
    End If
    ' An empty button list falls back to a single Ok, and the next line turns a negative timeout
    ' into 0, which is passed on as is.
    If sButtons = "" Then sButtons = "Ok"
    If iTimeoutSeconds < 0 Then iTimeoutSeconds = 0

    ' Only Chat messages use the title as the window caption; every other icon uses the product
    ' name. Example: iIcon = Chat with sTitle "" gives "" here, and the next line swaps in the
    ' product name.
    Dim sCaption As String = IIf(iIcon = MsgIcon.Chat, sTitle, Application.ProductName)
    If sCaption = "" Then sCaption = Application.ProductName

    Return fBox.ShowMessage(sText, sTitle, sCaption, iIcon, sButtons, iTimeoutSeconds, bShowModal, CallbackFunction, CallbackParam)

  End Function
#End Region


  Public Sub ShutDown(Optional bForceful As Boolean = False)
    ' Ends the whole process through the End statement. On Error Resume Next lets every later step
    ' still run when an earlier one raises, for instance when a timer reference is Nothing.
    On Error Resume Next
    ShuttingDown = True
    KillTimer.Dispose()
    MsgTimer.Dispose()

    ' A forceful shutdown skips closing the forms, so their own closing logic never runs before
    ' End.
    If bForceful = False Then
      Dim fForm As Form
      ' Walks OpenForms from the end because closing a form removes it from the collection, and a
      ' forward loop would skip entries. fMain stays open, and DoEvents lets each close be
      ' processed before the next.
      For I As Integer = Application.OpenForms.Count - 1 To 0 Step -1
        fForm = Application.OpenForms(I)

        If fForm IsNot fMain Then
          fForm.Close()
          Application.DoEvents()
        End If
      Next
    End If

    ' Shuts down the Gecko XPCOM runtime and then the database connection before End stops
    ' everything.
    Gecko.Xpcom.Shutdown()

    mGlobal.CloseConnection()

    End
  End Sub

#Region "Form Size and Position"
  Public Sub LoadFormPos(ByRef fForm As Form,
                         Optional bSizeAsWell As Boolean = True,
                         Optional oDefaultState As FormWindowState = FormWindowState.Normal)
    'AP0034 - START
    Dim lNum As Long
    Dim sState As String
    Dim rScreen As Rectangle = Screen.PrimaryScreen.WorkingArea

    ' Restores size, position and window state written by SaveFormPos. Each stored number is
    ' applied only when it is positive and keeps the form inside the primary screen's working
    ' area; otherwise the designer value stays. The form is hidden here and this method never
    ' makes it visible again.
    With fForm
      .Visible = False '-GETTING TIRED OF THE SIZE CHANGE VISUAL EFFECT
      If bSizeAsWell = True Then
        lNum = ToLng(ReadReg(.Name & "Height", Nothing, "Software\BririFen 2\Forms", RegistryRootTypes.HKCU))
        ' Example: a stored height of 1200 on a working area 1040 high is ignored, and so are 0
        ' and negative values.
        If lNum > 0 And lNum <= rScreen.Height Then .Height = lNum

        lNum = ToLng(ReadReg(.Name & "Width", Nothing, "Software\BririFen 2\Forms", RegistryRootTypes.HKCU))
        If lNum > 0 And lNum <= rScreen.Width Then .Width = lNum
      End If

      lNum = ToLng(ReadReg(.Name & "Top", Nothing, "Software\BririFen 2\Forms", RegistryRootTypes.HKCU))
      ' Checked against the height just applied, so the bottom edge stays on screen. With Bottom
      ' 1040 and Height 900, any Top from 1 to 140 is accepted. A Top of exactly 0 is never
      ' restored.
      If lNum > 0 And lNum <= (rScreen.Bottom - .Height) Then .Top = lNum

      lNum = ToLng(ReadReg(.Name & "Left", Nothing, "Software\BririFen 2\Forms", RegistryRootTypes.HKCU))
      If lNum > 0 And lNum <= (rScreen.Right - .Width) Then .Left = lNum

      ' Only the text "Maximized" or "Normal" is recognised; anything else, including no stored
      ' value, gives oDefaultState.
      sState = CStr(ReadReg(.Name & "State", Nothing, "Software\BririFen 2\Forms", RegistryRootTypes.HKCU))
      If sState = "Maximized" Then
        .WindowState = FormWindowState.Maximized
      ElseIf sState = "Normal" Then
        .WindowState = FormWindowState.Normal
      Else
        .WindowState = oDefaultState
      End If

      '-HACK
      If .Icon Is Nothing Then .Icon = My.Resources.ppicon
    End With
    'AP0034 - END
  End Sub

  '-AP0026 - START
  Public Sub LoadFormSplitterPos(oContainer As Control)
    ' Recursively restores every SplitContainer under oContainer from a stored ratio. The ratio is
    ' multiplied by the current width (vertical) or height (horizontal): 0.25 on an 800-wide
    ' splitter gives SplitterDistance 200. On Error Resume Next skips any splitter that rejects
    ' the distance with an exception and carries on with the next.
    On Error Resume Next
    Dim fSplitter As SplitContainer
    Dim dPos As Double

    For Each oControl As Control In oContainer.Controls
      ' Descendants are handled before the control itself, so splitters nested inside a splitter's
      ' panels are set before the outer one.
      If oControl.HasChildren Then LoadFormSplitterPos(oControl)

      If TypeOf oControl Is SplitContainer Then
        fSplitter = oControl
        dPos = ReadReg(oControl.FindForm.Name & "_" & fSplitter.Name, 0, "Software\BririFen 2\Forms", RegistryRootTypes.HKCU)
        ' A missing value reads as the default 0 and leaves the designer distance untouched.
        If dPos > 0 Then
          If fSplitter.Orientation = Orientation.Vertical And fSplitter.Width > 0 Then
            fSplitter.SplitterDistance = fSplitter.Width * dPos
          ElseIf fSplitter.Orientation = Orientation.Horizontal And fSplitter.Height > 0 Then
            fSplitter.SplitterDistance = fSplitter.Height * dPos
          End If
        End If
      End If
    Next
  End Sub
  'AP0026 - STOP

  Public Sub SaveFormPos(ByRef fForm As Form, Optional bSizeAsWell As Boolean = True)
    ' Writes position, and optionally size, only in the Normal state, because a maximized or
    ' minimized form's bounds don't describe its restored window. A maximized form records only
    ' its state, and a minimized form writes nothing, keeping the earlier values.
    With fForm
      If .WindowState = FormWindowState.Normal Then
        WriteReg(.Name & "Top", .Top, "Software\BririFen 2\Forms", RegistryRootTypes.HKCU)
        WriteReg(.Name & "Left", .Left, "Software\BririFen 2\Forms", RegistryRootTypes.HKCU)
        If bSizeAsWell = True Then
          WriteReg(.Name & "Width", .Width, "Software\BririFen 2\Forms", RegistryRootTypes.HKCU)
          WriteReg(.Name & "Height", .Height, "Software\BririFen 2\Forms", RegistryRootTypes.HKCU)
        End If
        WriteReg(.Name & "State", .WindowState, "Software\BririFen 2\Forms", RegistryRootTypes.HKCU)
      ElseIf .WindowState = FormWindowState.Maximized Then
        WriteReg(.Name & "State", .WindowState, "Software\BririFen 2\Forms", RegistryRootTypes.HKCU)
      End If
    End With
  End Sub

  Public Sub SaveFormSplitterPos(oContainer As Control)
    ' Counterpart of LoadFormSplitterPos that stores each distance as a fraction of the splitter's
    ' width or height, so the layout scales with form size. Example: distance 300 in a 1000-wide
    ' vertical splitter saves 0.3 after passing through ToCur. Zero-size splitters are skipped
    ' because they give no usable ratio.
    On Error Resume Next
    Dim fSplitter As SplitContainer
    Dim dPos As Double

    For Each oControl As Control In oContainer.Controls
      If oControl.HasChildren Then SaveFormSplitterPos(oControl)

      If TypeOf oControl Is SplitContainer Then
        fSplitter = oControl
        If fSplitter.Orientation = Orientation.Vertical And fSplitter.Width > 0 Then
          dPos = ToCur(fSplitter.SplitterDistance / fSplitter.Width, False)
          WriteReg(oControl.FindForm.Name & "_" & fSplitter.Name, dPos, "Software\BririFen 2\Forms", RegistryRootTypes.HKCU)
        ElseIf fSplitter.Orientation = Orientation.Horizontal And fSplitter.Height > 0 Then
          dPos = ToCur(fSplitter.SplitterDistance / fSplitter.Height, False)
          WriteReg(oControl.FindForm.Name & "_" & fSplitter.Name, dPos, "Software\BririFen 2\Forms", RegistryRootTypes.HKCU)
        End If
      End If
    Next
  End Sub
#End Region

#Region "Form Criteria'"
  '-AP0116 - START
  Public Sub SaveFormCriteria(ByRef fForm As Form, dData As Dictionary(Of String, String))
    ' Writes each pair as its own registry value under a Settings subkey named after the form.
    ' Keys that are not in dData are left alone, so values from earlier saves persist.
    Dim kvp As KeyValuePair(Of String, String)
    For Each kvp In dData
      WriteReg(kvp.Key, kvp.Value, "Software\BririFen 2\Forms\Settings\" & fForm.Name, RegistryRootTypes.HKCU)
    Next
  End Sub

  Public Function LoadFormCriteria(ByRef fForm As Form) As Dictionary(Of String, String)
    Dim dData As New Dictionary(Of String, String)
    ' Opens the subkey read-only through Microsoft.Win32 so that every stored value name can be
    ' listed. A form that has never saved criteria yields an empty dictionary.
    Dim oKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\BririFen 2\Forms\Settings\" & fForm.Name)
    If oKey IsNot Nothing Then
      Dim sNames() As String = oKey.GetValueNames
      For I As Integer = 0 To UBound(sNames)
        ' GetValue returns Object; with Option Strict Off it is converted to String on assignment,
        ' so a non-string value arrives as text.
        dData(sNames(I)) = oKey.GetValue(sNames(I))
      Next
      oKey.Close()
    End If

    Return dData
  End Function
  'AP0116 - STOP
#End Region

#Region "Find Control or Menu in Parent Form"
  '-AP0022 - START
  Public Function GetObjectByName(ByRef oParent As Object, ByVal sName As String) As Object
    ' Depth-first search for the first object whose Name equals sName. Menus are searched through
    ' Items or DropDownItems and recurse into submenus; anything else is treated as a control and
    ' searched through Controls, recursing into children. Everything is late-bound, and the
    ' function returns Nothing when nothing matches.
    On Error GoTo LocalError
    Dim oControl As Object

    ' ContextMenuStrip is tested separately because its entries live in Items, not Controls.
    If TypeOf oParent Is ContextMenuStrip Then
      For Each vChild As Object In oParent.Items
        If vChild.Name = sName Then
          GetObjectByName = vChild
          Return GetObjectByName
        ElseIf TypeOf vChild Is ToolStripMenuItem Then
          If vChild.HasDropDownItems Then
            oControl = GetObjectByName(vChild, sName)
            If oControl IsNot Nothing Then
              GetObjectByName = oControl
              Return GetObjectByName
            End If
          End If
        End If
      Next
    ElseIf TypeOf oParent Is ToolStripMenuItem Then
      For Each vChild As Object In oParent.DropDownItems
        If vChild.Name = sName Then
          GetObjectByName = vChild
          Return GetObjectByName
        ElseIf TypeOf vChild Is ToolStripMenuItem Then
          If vChild.HasDropDownItems Then
            oControl = GetObjectByName(vChild, sName)
            If oControl IsNot Nothing Then
              GetObjectByName = oControl
              Return GetObjectByName
            End If
          End If
        End If
      Next
    Else
      ' A MenuStrip on a form is reached here as a control, so its menu items are not searched by
      ' this branch.
      For Each vChild As Object In oParent.Controls
        If vChild.Name = sName Then
          GetObjectByName = vChild
          Return GetObjectByName
        Else
          If vChild.HasChildren Then
            oControl = GetObjectByName(vChild, sName)
            If oControl IsNot Nothing Then
              GetObjectByName = oControl
              Return GetObjectByName
            End If
          End If
        End If
      Next
    End If

    Return Nothing
' On an error, ShowError reports it and the function returns whatever was assigned to
' GetObjectByName, which is Nothing unless a match had been set.
LocalError:
    ShowError(Err, "GetObjectByName")
    Return GetObjectByName
  End Function
#End Region

#Region "Radio Buttons"
  Public Sub SelectRadioOption(ByRef oParent As Object, sTagValue As String)
    ' Checks the first direct child RadioButton whose Tag is "=" followed by sTagValue. Only
    ' immediate children are searched, and if none matches no button changes.
    For Each vControl As Control In oParent.Controls
      If TypeOf vControl Is RadioButton Then
        If CType(vControl, RadioButton).Tag = "=" & sTagValue Then
          CType(vControl, RadioButton).Checked = True
          Exit For
        End If
      End If
    Next
  End Sub

  Public Function GetRadioOptionValue(ByRef oParent As Object) As String
    ' Reverse of SelectRadioOption: returns the checked direct child's Tag with every "=" removed,
    ' so "=Weekly" gives "Weekly". Returns "" when no button is checked.
    For Each vControl As Control In oParent.Controls
      If TypeOf vControl Is RadioButton Then
        If CType(vControl, RadioButton).Checked = True Then
          Return ToStr(vControl.Tag).Replace("=", "")
        End If
      End If
    Next

    Return ""
  End Function
#End Region

  Public Function AbsoluteX(ByRef oControl As Control, Optional bGetCenter As Boolean = False) As Integer
    ' Converts a control's Left into a form-relative X by adding each ancestor's Left until a Form
    ' is reached. With bGetCenter, half the width is added first: Left 10 and Width 50 inside a
    ' panel at Left 100 gives 10 + 25 + 100 = 135.
    On Error GoTo LocalError
    Dim iPos As Integer
    Dim ccSoon As Control

    '-GET THE X POSITION OF OCONTROL
    iPos = oControl.Left
    ccSoon = oControl.Parent
    If bGetCenter Then iPos = iPos + oControl.Width / 2

    '-INCREMENT THROUGH CONTROL HIERARCHY UNTIL YOU REACH THE FORM
    Do While TypeOf ccSoon IsNot Form
      iPos = iPos + ccSoon.Left
      ccSoon = ccSoon.Parent
    Loop

    Return iPos

LocalError:
    If Err.Number <> 0 Then Return iPos
  End Function


  Public Function AbsoluteY(ByRef oControl As Control, Optional bGetCenter As Boolean = False) As Integer
    ' Same ancestor walk as AbsoluteX, using Top and Height.
    On Error GoTo LocalError
    Dim iPos As Integer
    Dim ccSoon As Control

    '-GET THE Y POSITION OF OCONTROL
    iPos = oControl.Top
    ccSoon = oControl.Parent
    If bGetCenter Then iPos = iPos + oControl.Height / 2

    '-INCREMENT THROUGH CONTROL HIERARCHY UNTIL YOU REACH THE FORM
    Do While TypeOf ccSoon IsNot Form
      iPos = iPos + ccSoon.Top
      ccSoon = ccSoon.Parent
    Loop

    Return iPos

LocalError:
    If Err.Number <> 0 Then Return iPos
  End Function

  Public Function GetContainerWidth(ByRef cContainer As Control) As Integer
    ' Usable inner width: 400 client pixels with padding of 8 on each side gives 384.
    Return cContainer.ClientSize.Width - cContainer.Padding.Left - cContainer.Padding.Right
  End Function

#Region "Bitmap Transparency Code"
  Public Function GetRegion(_img As Bitmap, color__1 As Color) As Region
    ' Builds a Region covering every pixel that differs from color__1. Each row is scanned left to
    ' right, and each run of non-matching pixels becomes a rectangle one pixel high. Example: row
    ' 3 reading T,O,O,T,O gives (1,3,2,1) and (4,3,1,1); the last run is closed by the end-of-row
    ' check.
    Dim oRegion = New Region()
    ' Rebuilt from its ARGB value because Color equality also compares the name. A named colour
    ' such as Color.Magenta would otherwise not equal the same pixel read from the bitmap.
    Dim cTransparent As Color = Color.FromArgb(color__1.ToArgb())
    Dim rRect = New Rectangle(0, 0, 0, 0)
    Dim rectsFound As Boolean = False
    ' A new Region() covers an infinite area, so it is emptied and only the unioned runs count.
    oRegion.MakeEmpty()

    For y As Integer = 0 To _img.Height - 1
      For x As Integer = 0 To _img.Width - 1
        If Not rectsFound Then
          If _img.GetPixel(x, y) <> cTransparent Then
            rectsFound = True
            rRect.X = x
            rRect.Y = y
            rRect.Height = 1
          End If
        Else
          If _img.GetPixel(x, y) = cTransparent Then
            rectsFound = False
            rRect.Width = x - rRect.X
            oRegion.Union(rRect)
          End If
        End If
      Next

      ' Closes a run still open at the end of the row so it does not continue into the next row.
      If rectsFound Then
        rectsFound = False
        rRect.Width = _img.Width - rRect.X
        oRegion.Union(rRect)
      End If
    Next

    Return oRegion
  End Function
#End Region

  Public Function GetListIndex(ByRef oObject As Object, vValue As Object, Optional bWholeWord As Boolean = True) As Integer
    ' Returns the zero-based position of vValue, or -1 when it is absent or oObject is neither a
    ' Collection nor a ComboBox. Collection indexes start at 1, hence I - 1. With bWholeWord the
    ' item must equal vValue; otherwise it must begin with it, so "Ban" finds "Banana". The extra
    ' checks stop an empty vValue from matching a non-empty item, where InStr reports position 1.
    On Error GoTo LocalError
    Dim cReturn As New Collection
    Dim iListCount As Integer
    Dim I As Integer

    If TypeOf oObject Is Collection Then
      iListCount = oObject.Count
      For I = 1 To iListCount
        If bWholeWord Then
          If oObject.Item(I) = vValue Then Return I - 1
        Else
          If InStr(oObject.Item(I), vValue) = 1 Then
            If vValue.ToString = "" And oObject.Item(I).ToString = "" Then
              Return I - 1
            ElseIf vValue.ToString <> "" Then
              Return I - 1
            End If
          End If
        End If
      Next
    ElseIf TypeOf oObject Is ComboBox Then
      With DirectCast(oObject, ComboBox)
        Dim sItemText As String
        For I = 0 To .Items.Count - 1
          ' GetItemText gives the text the user sees, honouring DisplayMember, rather than the raw
          ' item object.
          sItemText = .GetItemText(.Items(I))
          If bWholeWord Then
            If sItemText = vValue Then Return I
          Else
            If InStr(sItemText, vValue) = 1 Then
              If vValue.ToString = "" And sItemText = "" Then
                Return I
              ElseIf vValue.ToString <> "" Then
                Return I
              End If
            End If
          End If
        Next
      End With
    End If

    Return -1
LocalError:
    ShowError(Err, "")
  End Function

#Region "Resizing Splitter Containers"
  Public Sub ValidateSplitterMove(ByRef oSplitter As SplitContainer,
                                  e As SplitterEventArgs,
                                  Optional dMinRatio As Double = 0.3,
                            Optional dMaxRatio As Double = 0.7)
    'dMinRatio is the ratio of the total height or width of a 'Control'
    'dMaxRatio is the ratio of the total height or width of a 'Control'
    Dim dCurrentRatio As Double

    ' Pushes SplitterDistance back to the nearest bound when the proposed split lies outside
    ' dMinRatio to dMaxRatio of the splitter's width or height. Example: width 1000 and SplitX 250
    ' give a ratio of 0.25, below 0.3, so the distance becomes 300.
    If Working Then Exit Sub

    Working = True
    If oSplitter.Orientation = Orientation.Vertical Then
      ' Rounded to three places before the comparison, so 0.2999 becomes 0.3 and passes the
      ' default minimum.
      dCurrentRatio = Math.Round(e.SplitX / oSplitter.Width, 3)

      If dCurrentRatio < dMinRatio Then
        '-MOVE BACK
        oSplitter.SplitterDistance = oSplitter.Width * dMinRatio
      End If

      If dCurrentRatio > dMaxRatio Then
        'MOVE BACK
        oSplitter.SplitterDistance = oSplitter.Width * dMaxRatio
      End If
    ElseIf oSplitter.Orientation = Orientation.Horizontal Then
      dCurrentRatio = Math.Round(e.SplitY / oSplitter.Height, 3)

      If dCurrentRatio < dMinRatio Then
        '-MOVE BACK
        oSplitter.SplitterDistance = oSplitter.Height * dMinRatio
      End If

      If dCurrentRatio > dMaxRatio Then
        'MOVE BACK
        oSplitter.SplitterDistance = oSplitter.Height * dMaxRatio
      End If
    End If
    Working = False
  End Sub
#End Region

#Region "Date Manipulation"
  ''' <summary>
  ''' Returns the menu item to show as selected when a form loads. With a remembered entry, both
  ''' pickers get its dates and the stored item is replaced by the item with the same name under
  ''' oDefaultMenuItem's owner, or by the default when no such item exists. The stored item is
  ''' returned unchanged when its name is empty or the default has no owner. Without an entry, the
  ''' pickers keep their values and the default is returned.
  ''' </summary>
  Public Function SetDateTemplateDefaults(ByRef fForm As Form, ByRef oDefaultMenuItem As ToolStripMenuItem, ByRef lstDateFrom As DateTimePicker, ByRef lstDateTo As DateTimePicker) As ToolStripMenuItem
    Dim dtFromDate As Date
    Dim dtToDate As Date
    Dim sDateTemplate As String
    Dim tDateTemplate As FormDateTemplate

    If DateTemplates.ContainsKey(fForm.Name) Then '-HAS BEEN DEFINED
      '-THIS SCRIPT ONLY RUNS ONCE PER FORM LOAD. AFTER THE FORM LOADS
      '-I SAVE ALL THE FORMS SELECTED DATE TEMPLATES HERE. NOTE THEY ARE
      '-USUALLY ALSO SAVED WHEN THE USER PICKS A DIFFERENT DATE SELECTION
      tDateTemplate = DateTemplates(fForm.Name)
      lstDateFrom.Value = tDateTemplate.DateFrom
      lstDateTo.Value = tDateTemplate.DateTo
      '-THE SAVED ITEM MAY BELONG TO AN EARLIER INSTANCE, SO MATCH IT BY NAME IN THIS FORM'S MENU
      If tDateTemplate.DateMenuItem IsNot Nothing AndAlso oDefaultMenuItem IsNot Nothing AndAlso oDefaultMenuItem.Owner IsNot Nothing AndAlso tDateTemplate.DateMenuItem.Name <> "" Then
        ' Passing True to Find also searches nested drop-downs, and the first hit is used.
        Dim oFound() As ToolStripItem = oDefaultMenuItem.Owner.Items.Find(tDateTemplate.DateMenuItem.Name, True)
        If oFound.Length > 0 AndAlso TypeOf oFound(0) Is ToolStripMenuItem Then
          tDateTemplate.DateMenuItem = DirectCast(oFound(0), ToolStripMenuItem)
        Else
          tDateTemplate.DateMenuItem = oDefaultMenuItem
        End If
      End If
    Else  '-NO DATE SELECTION, USE FIRST MENUITEM
      '-SO, FALL BACK POSITION. NEVER PICKED A DATE SO JUST SHOW THE FIRST DATE VALUE
      tDateTemplate.DateMenuItem = oDefaultMenuItem
    End If

    Return tDateTemplate.DateMenuItem
  End Function

  ''' <summary>
  ''' Handles a click on a period menu item whose Tag names the period. It moves the check mark,
  ''' copies the item text to the button and fills the pickers. Because oCurrentClickedItem is
  ''' ByRef, the caller's variable ends up as the clicked item. Returns False for an untagged item
  ''' (nothing changes), for "Specified Date Range", when GetDates fails, and for "Specified Day"
  ''' when both pickers already matched.
  ''' </summary>
  Public Function UpdateDatePeriod(ByRef fForm As Form, ByRef oDateFrom As DateTimePicker, ByRef oDateTo As DateTimePicker, ByRef oMenuButton As Button, ByRef oNowClickedItem As ToolStripMenuItem, ByRef oCurrentClickedItem As ToolStripMenuItem) As Boolean
    Dim sDateTemplate As String
    Dim dtFromDate As Date
    Dim dtToDate As Date
    Dim bSuccess As Boolean = True

    If oNowClickedItem.Tag = "" Then Return False

    oCurrentClickedItem.Checked = False
    oCurrentClickedItem = oNowClickedItem
    oCurrentClickedItem.Checked = True
    oMenuButton.Text = oCurrentClickedItem.Text

    sDateTemplate = oCurrentClickedItem.Tag
    ' Both pickers start disabled, and only the two manual periods enable them again.
    oDateFrom.Enabled = False
    oDateTo.Enabled = False
    Select Case sDateTemplate
      Case "Specified Day"
        ' Collapses the range to the To date. bSuccess is taken before the assignment so that it
        ' reports whether From actually changed. Only From stays editable.
        bSuccess = (oDateFrom.Value <> oDateTo.Value)
        oDateFrom.Value = oDateTo.Value
        oDateFrom.Enabled = True

      Case "Specified Date Range"
        oDateFrom.Enabled = True
        oDateTo.Enabled = True
        bSuccess = False

      Case Else
        If GetDates(dtFromDate, dtToDate, sDateTemplate) Then
          oDateFrom.Value = dtFromDate
          oDateTo.Value = dtToDate
        Else
          bSuccess = False
        End If
    End Select
    ' Saved in every case past the Tag check, so manual periods are remembered as well.
    SaveDateTemplate(fForm, oDateFrom, oDateTo, oCurrentClickedItem)

    Return bSuccess
  End Function

  Public Sub SaveDateTemplate(ByRef fForm As Form, ByRef oDateFrom As DateTimePicker, ByRef oDateTo As DateTimePicker, ByRef oDateTemplateItem As ToolStripMenuItem)
    ' Replaces the form's entry in DateTemplates with the item and the pickers' current values;
    ' assigning through the indexer adds or overwrites, so repeated saves never hit a duplicate
    ' key.
    Dim tDateTemplate As New FormDateTemplate

    tDateTemplate.DateMenuItem = oDateTemplateItem
    tDateTemplate.DateFrom = oDateFrom.Value
    tDateTemplate.DateTo = oDateTo.Value
    DateTemplates(fForm.Name) = tDateTemplate
  End Sub

  Public Function GetDates(ByRef dtFrom As Date, ByRef dtTo As Date, Optional sDateType As String = "Today") As Boolean
    ' Turns a named period into inclusive From and To dates relative to today. An unknown name
    ' shows a message and returns False. Weekday counts Sunday as 1 here, so the week cases run
    ' from Sunday to Saturday.
    Dim dtToday As Date = XsysConverter.cConverter.ToDate(Now, "yyyy-MM-dd")

    Select Case sDateType
      Case "Today"
        dtFrom = dtToday
        dtTo = dtFrom

      Case "Yesterday"
        dtFrom = dtToday.AddDays(-1)
        dtTo = dtFrom

      Case "Last Week"
        ' Example: on Wednesday the 17th (Weekday 4), From is 17 - 4 - 6 = the 7th, a Sunday, and
        ' To is the 13th.
        dtFrom = dtToday.AddDays(-1 * Weekday(dtToday) - 6)
        dtTo = dtFrom.AddDays(6)

      Case "Week To Date" '-PROBLEMS WITH COUNTRIES THAT START THEIR WEEK ON SUNDAY
        dtFrom = dtToday.AddDays(-1 * Weekday(dtToday) + 1)
        dtTo = dtToday

      Case "This Week"
        dtFrom = dtToday.AddDays(-1 * Weekday(dtToday) + 1)
        dtTo = dtFrom.AddDays(6)

      Case "Next Week"
        ' Example: on Wednesday the 17th, From is 17 + (7 - 4) + 1 = the 21st, and To is the 27th.
        dtFrom = dtToday.AddDays((7 - Weekday(dtToday)) + 1)
        dtTo = dtFrom.AddDays(6)

      Case "Last Pay Period"
        '-I GET THE ENTIRE RANGE, ROLL ONE PERIOD BACK, THEN WORK OUT HOW MANY DAYS
        '-THAT IS FROM MY START AND END DATES AND ROLL BACK EVERYTHING THAT AMOUNT
        Dim iDays As Integer
        CurrentPayPeriod(dtToday, dtFrom, dtTo)
        ' Inclusive length: the 1st to the 14th gives 14 days, so shifting both ends by 14 lands
        ' exactly on the neighbouring period.
        iDays = DateDiff(DateInterval.Day, dtFrom, dtTo) + 1
        dtFrom = dtFrom.AddDays(-1 * iDays)
        dtTo = dtTo.AddDays(-1 * iDays)

      Case "This Pay Period"
        CurrentPayPeriod(dtToday, dtFrom, dtTo)

      Case "Next Pay Period"
        '-AS ABOVE
        Dim iDays As Integer
        CurrentPayPeriod(dtToday, dtFrom, dtTo)
        iDays = DateDiff(DateInterval.Day, dtFrom, dtTo) + 1
        dtFrom = dtFrom.AddDays(iDays)
        dtTo = dtTo.AddDays(iDays)

      Case "Last Month"
        dtFrom = String.Concat(dtToday.AddMonths(-1).Year, "-", dtToday.AddMonths(-1).Month, "-", 1)
        ' Last day of the month is the 1st plus days-in-month minus 1, so a 29-day February ends
        ' on the 29th. The yyyy-M-1 string is converted to Date implicitly under Option Strict
        ' Off.
        dtTo = dtFrom.AddDays(DateTime.DaysInMonth(dtFrom.Year, dtFrom.Month) - 1)

      Case "Month To Date"
        dtFrom = String.Concat(dtToday.Year, "-", dtToday.Month, "-", 1)
        dtTo = dtToday

      Case "This Month"
        dtFrom = String.Concat(dtToday.Year, "-", dtToday.Month, "-", 1)
        dtTo = dtFrom.AddDays(DateTime.DaysInMonth(dtFrom.Year, dtFrom.Month) - 1)

      Case "Next Month"
        dtFrom = String.Concat(dtToday.AddMonths(1).Year, "-", dtToday.AddMonths(1).Month, "-", 1)
        dtTo = dtFrom.AddDays(DateTime.DaysInMonth(dtFrom.Year, dtFrom.Month) - 1)

      Case "Last Year"
        dtFrom = String.Concat(dtToday.AddYears(-1).Year, "-01-01")
        dtTo = String.Concat(dtToday.AddYears(-1).Year, "-12-31")

      Case "Year To Date"
        dtFrom = String.Concat(dtToday.Year, "-01-01")
        dtTo = dtToday

      Case "This Year"
        dtFrom = String.Concat(dtToday.Year, "-01-01")
        dtTo = String.Concat(dtToday.Year, "-12-31")

      Case "Next Year"
        dtFrom = String.Concat(dtToday.AddYears(1).Year, "-01-01")
        dtTo = String.Concat(dtToday.AddYears(1).Year, "-12-31")

      Case Else
        Msg(Translate("This template was not found and so dates could not be defined") & "!" & ContactUsMsg, sDateType, MsgIcon.Exclamation)
        Return False
    End Select

    '-REMOVE TIME FRAGMENT
    dtFrom = ToDate(dtFrom, "yyyy-MM-dd")
    dtTo = ToDate(dtTo, "yyyy-MM-dd")
    Return True
  End Function
#End Region

#Region "Easing"
  Public Sub CurrentPayPeriod(dtSelDate As Date, ByRef dtFrom As Date, ByRef dtTo As Date)
    ' Finds the pay period containing today. It starts at Client.PayPeriodStart with
    ' Client.PayPeriodLength days and steps forward one whole period at a time. Dates are compared
    ' as yyyyMMdd numbers, so the time of day does not matter. Example: start on the 1st, length
    ' 14, today the 20th: the 1st to the 14th misses, and the next step gives the 15th to the
    ' 28th.
    dtFrom = Client.PayPeriodStart
    dtTo = Client.PayPeriodStart.AddDays(Client.PayPeriodLength - 1)

    Dim lFrom As Long = Format(dtFrom, "yyyyMMdd")
    Dim lTo As Long = Format(dtTo, "yyyyMMdd")
    Dim lToday As Long = Format(Now, "yyyyMMdd")
    Do While Not (lFrom <= lToday And lTo >= lToday)  '-CHECKS IF TODAY IS IN THIS RANGE
      dtFrom = dtFrom.AddDays(Client.PayPeriodLength)
      dtTo = dtTo.AddDays(Client.PayPeriodLength)
      lFrom = Format(dtFrom, "yyyyMMdd")
      lTo = Format(dtTo, "yyyyMMdd")
    Loop
  End Sub

  '-NOTE: IF THE EFFECT WORKS INCORRECTLY USE FEWER INCREMENT PIXELS
  '-AP0099 - START

#End Region

#Region "Miscellaneous"
  '-AP0123 - START
  Public Sub ShowMergeFields()
    ' Shows fixed help text listing the merge tags. The labels are translated, but the bracketed
    ' tags stay literal because they must be typed exactly.
    Msg(Translate("Merge fields are special tags you can use that are converted to the relevant field data. For example, the merge field") & " [rego] " & Translate("would be converted to the registration of the car.") & " " & Translate("Merge fields only work in this section as automatic notifications are linked to jobs.") & vbCrLf & vbCrLf &
         Translate("Customer's Full Name:") & "   [customer]" & vbCrLf &
         Translate("Job Number:") & "   [jobnum]" & vbCrLf &
         Translate("Estimate Number:") & "   [estnum]" & vbCrLf &
         Translate("Vehicle Make:") & "   [vehicle]" & vbCrLf &
         Translate("Vehicle Model:") & "   [model]" & vbCrLf &
         Translate("Vehicle Registration:") & "   [rego]" & vbCrLf &
         Translate("Insurer Name:") & "   [insurer]" & vbCrLf &
         Translate("Insurance Claim Number:") & "   [claimnum]" & vbCrLf &
         Translate("Track My Car URL:") & "   [tmcurl]" & vbCrLf & vbCrLf &
         Translate("The merge fields are case sensitive so make sure they're typed exactly as shown."), Translate("Merge Fields"))
  End Sub
  'AP0123 - STOP

  Public Sub Easing(ByRef oObject As Object, bDirection As EasingEffect, iStopPosition As Integer, Optional iIncrementPixels As Single = 2, Optional iAcceleration As Single = 0, Optional iSleepTime As Integer = 0)
    ' Moves oObject's Left or Top toward iStopPosition, blocking the caller. Each step moves
    ' iIncrementPixels, calls DoEvents and sleeps iSleepTime ms. Right and Down speed up by
    ' iAcceleration per step, while Left and Up slow down. The final step snaps exactly to
    ' iStopPosition, and oObject is late-bound, so it needs a Left or Top property.
    Dim bFinish As Boolean = False
    Select Case bDirection
      Case EasingEffect.Right
        Do Until bFinish
          If oObject.Left + iIncrementPixels >= iStopPosition Then
            oObject.Left = iStopPosition
            bFinish = True
          Else
            oObject.Left += iIncrementPixels
            Application.DoEvents()
          End If
          iIncrementPixels += iAcceleration
          Thread.Sleep(iSleepTime)
        Loop
      Case EasingEffect.Left
        If iAcceleration > 0 Then
          Dim iPos As Integer = oObject.Left
          Dim iSpeed As Single = iIncrementPixels
          '-GET THE STARTING SPEED
          Do While (iPos > iStopPosition)
            iPos = iPos - iSpeed
            iSpeed += iAcceleration
          Loop
          iIncrementPixels = iSpeed - iAcceleration
        End If

        Do Until bFinish
          If oObject.Left - iIncrementPixels <= iStopPosition Then
            oObject.Left = iStopPosition
            bFinish = True
          Else
            oObject.Left -= iIncrementPixels
            Application.DoEvents()
          End If
          iIncrementPixels -= iAcceleration
          ' A floor of one pixel stops the slowing movement from stalling or reversing.
          If iIncrementPixels <= 0 Then iIncrementPixels = 1
          Thread.Sleep(iSleepTime)
        Loop
      Case EasingEffect.Down
        Do Until bFinish
          If oObject.Top + iIncrementPixels >= iStopPosition Then
            oObject.Top = iStopPosition
            bFinish = True
          Else
            oObject.Top += iIncrementPixels
            Application.DoEvents()
          End If
          iIncrementPixels += iAcceleration
          Thread.Sleep(iSleepTime)
        Loop
      Case EasingEffect.Up
        If iAcceleration > 0 Then
          ' Same starting-speed estimate as the Left case, measured on Top.
          Dim iPos As Integer = oObject.Top
          Dim iSpeed As Single = iIncrementPixels
          '-GET THE STARTING SPEED
          Do While (iPos > iStopPosition)
            iPos = iPos - iSpeed
            iSpeed += iAcceleration
          Loop
          iIncrementPixels = iSpeed - iAcceleration
        End If

        Do Until bFinish
          If oObject.Top - iIncrementPixels <= iStopPosition Then
            oObject.Top = iStopPosition
            bFinish = True
          Else
            oObject.Top -= iIncrementPixels
            Application.DoEvents()
          End If
          iIncrementPixels -= iAcceleration
          If iIncrementPixels <= 0 Then iIncrementPixels = 1
          Thread.Sleep(iSleepTime)
        Loop
    End Select
  End Sub

#Region "AttendanceNotes"
  'AP0035 - START
  Public Function AttendanceNoteCellClick(ByRef oGrid As DataGridView, e As DataGridViewCellEventArgs, ByRef fOwner As Form, sDate As String) As Boolean
    '-MAKE SURE THE GRID HAS THE NOTEICON AND EMPLOYEEID COLUMNS
    If Not oGrid.Columns.Contains("NoteIcon") Then Return False
    ' Looks up the employee's AttendanceNotes row for sDate, lets the user edit or delete it
    ' through fInputBox, writes the change and updates the NoteIcon cell's image and tooltip.
    ' Returns True only when a delete or save succeeds. A missing column, an EmployeeID of 0, a
    ' cancel or a failed database call returns False.
    If Not oGrid.Columns.Contains("EmployeeID") Then Return False

    '-PARE DOWN THE REQ'S
    Dim oCell As DataGridViewCell
    oCell = oGrid.Rows(e.RowIndex).Cells("NoteIcon")
    Dim lEmployeeID As Long = ToLng(oGrid.Rows(e.RowIndex).Cells("EmployeeID").Value)
    If lEmployeeID = 0 Then Return False

    '-GET ANY EXISTING NOTE
    Dim rRow As DataRow = DBM.SelectFirstRow(DBM.OpenTable("*", "AttendanceNotes", "EmployeeID=" & lEmployeeID & " AND DateEntry='" & Replace(sDate, "'", "''") & "'", ""), "", "")
    ' Stays 0 when the employee has no note for this date.
    Dim lNoteID As Long = 0
    Dim sOldNote As String = ""
    If rRow IsNot Nothing Then
      lNoteID = ToLng(rRow("ID"))
      sOldNote = ToStr(rRow("Note"))
    End If

    Dim oResult As fInputBox.ReturnResults
    Dim sNote As String = fInputBox.GetInput(Translate("Attendance Notes"), sOldNote, False, oResult, fOwner, Nothing, lNoteID > 0)
    If oResult = fInputBox.ReturnResults.Delete Then
      If DBM.DeleteRSRow("AttendanceNotes", "ID=" & lNoteID, False, False) Then
        oCell.ToolTipText = ""
        oCell.Value = My.Resources.notes_disabled
        Return True
      End If
    ElseIf oResult = fInputBox.ReturnResults.OK Then
      Dim dData As New Dictionary(Of String, String)
      dData("EmployeeID") = lEmployeeID
      dData("DateEntry") = sDate
      dData("Note") = sNote.Replace("'", "''")

      ' The note's quotes are doubled in dData, while the tooltip shows the unescaped text. With
      ' no existing row, the criteria is "ID=0", and only a positive returned ID counts as
      ' success.
      lNoteID = DBM.UpdateRSRow("ID=" & lNoteID, "AttendanceNotes", dData, False, True)
      If lNoteID > 0 Then
        oCell.ToolTipText = sNote
        oCell.Value = My.Resources.notes
        Return True
      End If
    End If

    Return False
  End Function
  'AP0035 - STOP
#End Region

  Public Function ToCheckState(oValue As Object) As CheckState
    ' Maps a CheckState, Boolean, number or text to a CheckState, ignoring case. TRUE, CHECKED and
    ' 1 give Checked; FALSE, UNCHECKED and 0 give Unchecked; anything else, such as "2" or "",
    ' gives Indeterminate.
    If TypeOf oValue Is CheckState Then
      Return CType(oValue, CheckState)
    Else
      Select Case oValue.ToString.ToUpper
        Case "TRUE", "CHECKED", "1"
          Return CheckState.Checked
        Case "FALSE", "UNCHECKED", "0"
          Return CheckState.Unchecked
        Case Else
          Return CheckState.Indeterminate
      End Select
    End If
  End Function

#End Region

End Module
