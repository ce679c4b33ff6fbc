' Loads English-to-local text pairs from the Translation table into a case-sensitive dictionary.
' Translate looks strings up in that dictionary, and DoTranslation walks a form's controls and
' menus, replacing their text through Translate. InitTranslation must run before either; until it
' loads pairs, both leave the English text in place apart from currency substitution. The same
' control walk can instead collect texts into a dictionary. Separately, GetTranslationLibrary
' scans source files with regular expressions, writes the strings that have no translation yet to
' translation.txt, and then ends the program.
Imports XsysConverter

Module mTranslate

    ''' <summary>
    ''' Rows read from the Translation table: column 0 holds the English text and column 1 holds its
    ''' translation.
    ''' </summary>
    Public TranslationTable As DataTable

    ''' <summary>
    ''' True only after InitTranslation has loaded at least one pair; while it is False, Translate
    ''' only substitutes the currency symbol and formats.
    ''' </summary>
    Private TranslationEnabled As Boolean
    Private TranslationLibrary As Dictionary(Of String, String)

    Public Const LANG_English As String = "English"
    Public Const LANG_English_US As String = "English_US"
    Public Const LANG_Chinese As String = "Chinese"
    Public Const LANG_Thai = "Thai"

    ''' <summary>
    ''' When True, InitTranslation forces Chinese, reloads the translation data, and then harvests
    ''' source strings, which ends the program.
    ''' </summary>
    Public PopuplateTranslationLibrary As Boolean = False

    Public Sub InitTranslation()
        TranslationEnabled = False

        If PopuplateTranslationLibrary Then
            Language = LANG_Chinese
        End If

        ' An empty language or English skips loading entirely, which leaves translation disabled.
        If Language <> "" And Language <> LANG_English Then

            Dim bDoUpdate As Boolean = False
            TranslationTable = DBM.OpenTable("*", "Translation", "Translation NOT LIKE ''", LANG_English)

            ' An empty table, or a True result from CheckForUpdateTranslation, triggers
            ' UpdateTranslationData.
            If TranslationTable.Rows.Count = 0 Then bDoUpdate = True

            If Not bDoUpdate Then
                bDoUpdate = CheckForUpdateTranslation()
            End If

            If bDoUpdate Or PopuplateTranslationLibrary Then
                Call UpdateTranslationData()
            End If

            Dim sEnglish As String
            Dim sTranslation As String

            ' Ordinal comparison makes lookups exact and case-sensitive, so "OK" and "Ok" need
            ' separate rows. When an English text repeats, the last row's translation wins, and
            ' rows with empty English text are skipped.
            TranslationLibrary = New Dictionary(Of String, String)(StringComparer.Ordinal)

            For Each drRowData As DataRow In TranslationTable.Rows

                sEnglish = cConverter.ToStr(drRowData(0))
                sTranslation = cConverter.ToStr(drRowData(1))

                If sEnglish <> "" Then
                    TranslationLibrary(sEnglish) = sTranslation
                End If

            Next

            TranslationEnabled = (TranslationLibrary.Count > 0)

        End If

        If PopuplateTranslationLibrary Then
            Call GetTranslationLibrary()
        End If

    End Sub

    ''' <summary>
    ''' Calls the walk in set mode, where each text is passed through Translate.
    ''' </summary>
    Public Sub DoTranslation(ByRef oContainer As Object)

        Call mTranslate.TranslateControlsWithText(oContainer, TranslationLibrary, True)

    End Sub

    Public Function Translate(sEnglish As String, ParamArray replacevalues() As Object) As String

        Dim sTranslation As String = sEnglish

        If TranslationEnabled Then
            ' Lookup keys drop ampersand mnemonics and outer spaces, matching how AddToLibrary
            ' stores harvested keys, so "&Save " looks up "Save". When there is no entry, the
            ' original text is kept with its ampersand.
            Dim sEngLookup As String = Trim(sEnglish.Replace("&", ""))
            If TranslationLibrary.ContainsKey(sEngLookup) Then
                sTranslation = TranslationLibrary(sEngLookup)
            End If
            ' Every "$" becomes the Currency value, whether or not a translation was found.
            sTranslation = Trim(sTranslation.Replace("$", Currency))
        Else
            sTranslation = sTranslation.Replace("$", Currency)
        End If

        'Try and format the string
        Err.Clear()
        ' Placeholders such as {0} are filled only when values are passed, so text with literal
        ' braces and no values is returned unchanged. With no entry, Translate("Quote {0}", 12)
        ' gives "Quote 12".
        If replacevalues.Length > 0 Then
            sTranslation = String.Format(sTranslation, replacevalues)
        End If
        Return sTranslation

    End Function

    ''' <summary>
    ''' Relies on TranslationLibrary having been built by InitTranslation, which forcing Chinese
    ''' ensures when PopuplateTranslationLibrary is set.
    ''' </summary>
    Public Sub GetTranslationLibrary()

        'Look for all text="" statements in the form designers and vb files
        Dim sEnglish As String = ""
        Dim dLibrary As New Dictionary(Of String, String)(StringComparer.Ordinal)

        Dim sProjectSearchPath As String = "D:\PPS\BririFen 2\Project Files"

        '.Text="
        Dim PPFilesList() As String = GetFileList(sProjectSearchPath, "*.designer.vb", True)
        ' Captures the text of designer .Text assignments up to the closing quote.
        Call ParseProjectFiles(dLibrary, PPFilesList, ".Text = ""([^""]*)")

        'Translate("
        PPFilesList = GetFileList(sProjectSearchPath, "*.vb", True)
        ' Captures the first argument of Translate calls, stopping at a quote or a parenthesis, so
        ' Translate("Save (all)") yields "Save ", which is then trimmed to "Save".
        Call ParseProjectFiles(dLibrary, PPFilesList, "Translate\(""([^"")]*)")

        'Designer files containing concatenated strings
        PPFilesList = GetFileList(sProjectSearchPath, "*.designer.vb", True)
        ' In this pass the key added is the designer file's path, so every file containing a quote
        ' followed by a concatenation appears in the output among the strings.
        Call ParseProjectFiles(dLibrary, PPFilesList, """ &", True)

        'Remove existing translations
        sEnglish = ""
        ' Strings that already have a translation are removed, so the file lists only strings with
        ' no translation yet.
        For Each entry As KeyValuePair(Of String, String) In TranslationLibrary
            If dLibrary.ContainsKey(entry.Key) Then
                dLibrary.Remove(entry.Key)
            End If
        Next

        ' CRLF and tab are passed to StringFromDictionary as its separators, and every value in
        ' the dictionary is empty here.
        sEnglish = StringFromDictionary(dLibrary, vbCrLf, vbTab) & vbCrLf

        ' The End statement after the write stops the whole application immediately, so nothing
        ' runs after the harvest.
        WriteTextFile(AppPath & "..\..\..\translation.txt", sEnglish, True)
        End

    End Sub

    ''' <summary>
    ''' Normalizes keys the same way Translate normalizes its lookups; the value is left empty, and
    ''' a duplicate key simply overwrites.
    ''' </summary>
    Private Sub AddToLibrary(ByRef dLibrary As Dictionary(Of String, String), sKey As String)

        sKey = Replace(sKey, "&", "")
        sKey = Trim(sKey)

        dLibrary(sKey) = ""

    End Sub

    ''' <summary>
    ''' Files that read as empty are skipped, and blank or numeric captures are never added. With
    ''' bPassFilename set, the file path is added in place of group 1, which the third pattern in
    ''' GetTranslationLibrary does not define.
    ''' </summary>
    Public Sub ParseProjectFiles(ByRef dLibrary As Dictionary(Of String, String), sFileList() As String, sRegExp As String, Optional bPassFilename As Boolean = False)

        Dim sFileText As String = ""

        Dim reEnglish As New Text.RegularExpressions.Regex(sRegExp)

        For lLoop As Integer = 0 To UBound(sFileList)

            sFileText = ""
            sFileText = ReadTextFile(sFileList(lLoop), False)
            If sFileText = "" Then Continue For

            Dim m As Text.RegularExpressions.Match = reEnglish.Match(sFileText)
            Dim sMatch As String
            While m.Success
                sMatch = m.Groups(1).Value
                If bPassFilename Then sMatch = sFileList(lLoop)
                If Trim(sMatch) <> "" And Not IsNumeric(sMatch) Then
                    Call AddToLibrary(dLibrary, sMatch)
                End If
                m = m.NextMatch()
            End While

        Next

    End Sub

    ''' <summary>
    ''' With bSetValues True, each text is replaced by the result of Translate; with False, it is
    ''' collected into dLibrary instead. Empty or numeric texts are left alone in both modes.
    ''' </summary>
    Public Sub TranslateControlsWithText(oContainer As Control, ByRef dLibrary As Dictionary(Of String, String), Optional bSetValues As Boolean = False)

        Dim sText As String = ""
        Dim lLoop As Integer
        Dim oMenuItem As ToolStripMenuItem

        On Error GoTo Label005

        ' Not sure if they work with reflection (if that is possible!!!) and setting the .text works the same on these
        If TypeOf oContainer Is ContextMenuStrip Then

            ' Late binding is used to reach the strip's Items. Those items are not in the Controls
            ' collection, so they have to be walked here.
            With CObj(oContainer)
                For lLoop = 0 To .Items.Count - 1
                    ' Separators and other items are skipped because they cannot be cast to ToolStripMenuItem.
                    If TypeOf .Items(lLoop) Is ToolStripMenuItem Then
                        oMenuItem = CType(.Items(lLoop), ToolStripMenuItem)
                        With oMenuItem
                            sText = cConverter.ToStr(.Text)
                            If sText <> "" And Not IsNumeric(sText) Then
                                If bSetValues Then
                                    .Text = Translate(sText)
                                Else
                                    AddToLibrary(dLibrary, sText)
                                End If

                            End If
                            If .HasDropDownItems Then
                                Call HandleToolStripMenuItems(oMenuItem, dLibrary, bSetValues)
                            End If
                        End With
                    End If
                Next
            End With

        Else

            ' Recursion covers nested containers, but TextBox and DateTimePicker controls are
            ' neither changed nor descended into.
            For Each oControl As Control In oContainer.Controls

                If TypeOf oControl Is MenuStrip Then

                    With CObj(oControl)
                        For lLoop = 0 To .Items.Count - 1
                            If TypeOf .Items(lLoop) Is ToolStripMenuItem Then
                                oMenuItem = CType(.Items(lLoop), ToolStripMenuItem)
                                With oMenuItem
                                    sText = cConverter.ToStr(.Text)
                                    If sText <> "" And Not IsNumeric(sText) Then
                                        If bSetValues Then
                                            .Text = Translate(sText)
                                        Else
                                            AddToLibrary(dLibrary, sText)
                                        End If

                                    End If
                                    If .HasDropDownItems Then
                                        Call HandleToolStripMenuItems(oMenuItem, dLibrary, bSetValues)
                                    End If
                                End With
                            End If
                        Next
                    End With

                ElseIf TypeOf oControl Is StatusStrip Then
                    ' Every status item is handled, not only menu items, and their drop-downs are
                    ' not followed.
                    With CType(oControl, StatusStrip)
                        For lLoop = 0 To .Items.Count - 1
                            sText = cConverter.ToStr(.Items(lLoop).Text)
                            If sText <> "" And Not IsNumeric(sText) Then
                                If bSetValues Then
                                    .Items(lLoop).Text = Translate(sText)
                                Else
                                    AddToLibrary(dLibrary, sText)
                                End If
                            End If
                        Next
                    End With

                ElseIf Not TypeOf oControl Is DateTimePicker And Not TypeOf oControl Is TextBox Then ' TextBoxes aren't configured to translate
                    sText = cConverter.ToStr(oControl.Text)
                    If sText <> "" And Not IsNumeric(sText) Then
                        If bSetValues Then
                            oControl.Text = Translate(sText)
                        Else
                            AddToLibrary(dLibrary, sText)
                        End If
                    End If
                    If oControl.HasChildren Then
                        Call TranslateControlsWithText(oControl, dLibrary, bSetValues)
                    End If

                End If

            Next

        End If

        Exit Sub

Label005:
        ' An error 5 on one control is cleared and skipped so that the rest of the walk continues;
        ' any other error is shown and ends this level of the walk.
        If Err.Number = 5 Then
            Err.Clear()
            Resume Next
        ElseIf Err.Number <> 0 Then
            Call cConverter.ShowError(Err, "HandleControlsWithText")
        End If

    End Sub

    ''' <summary>
    ''' Walks drop-down items depth first, using the same two modes as TranslateControlsWithText and
    ''' skipping separators and any other items that are not menu items.
    ''' </summary>
    Public Sub HandleToolStripMenuItems(ByRef oParentMenuItem As ToolStripMenuItem, ByRef dLibrary As Dictionary(Of String, String), Optional bSetValues As Boolean = False)
        ' Recursive call (object may be either toolstripbutton or toolstripmenu)
        Dim sText As String = ""

        For lLoop As Integer = 0 To oParentMenuItem.DropDownItems.Count - 1

            If TypeOf oParentMenuItem.DropDownItems(lLoop) Is ToolStripMenuItem Then
                With CType(oParentMenuItem.DropDownItems(lLoop), ToolStripMenuItem)
                    sText = cConverter.ToStr(.Text)
                    If sText <> "" And Not IsNumeric(sText) Then
                        If bSetValues Then
                            .Text = Translate(sText)
                        Else
                            AddToLibrary(dLibrary, sText)
                        End If
                    End If
                    If .HasDropDownItems Then
                        Call HandleToolStripMenuItems(CType(oParentMenuItem.DropDownItems(lLoop), ToolStripMenuItem), dLibrary, bSetValues)
                    End If
                End With
            End If

        Next

    End Sub

End Module
