' Registry, file-system, file-dialog, XML and text-file helpers, plus messaging that passes text
' between logged-on sessions through the database. Registry calls build a full key name from a
' RegistryRootTypes value and one of the path constants, and default to the current user's main
' key. Path helpers split strings on either separator, and the XML pair writes a flat file that
' reading turns back into "Table.Column" keys. Messages are queued by appending comma-prefixed
' text to the Message column of LoggedOn rows, then read back into the shared ServerMessage and
' RegisteredMessage values. Most errors go to cConverter.ShowError along with the method's name.
Imports XsysConverter
Imports Microsoft.Win32

Module mSystem
    ''' <summary>
    ''' Returns the handle of the calling thread's active window, or IntPtr.Zero when that thread
    ''' has none.
    ''' </summary>
    Public Declare Function GetActiveWindow Lib "user32" Alias "GetActiveWindow" () As IntPtr

    Private Property sComputerName As String

    Public Const REGMainPath As String = "Software\BririFen 2"
    Public Const REGBoardPath As String = "Software\BririFen 2\Board"
    Public Const REGLoanCarsPath As String = "Software\BririFen 2\LoanCars"
    Public Const REGFormsPath As String = "Software\BririFen 2\Forms"
    Public Const REGFormSettingsPath As String = "Software\BririFen 2\Forms\Settings"
    Public Const REGUninstallPath As String = "Software\Microsoft\Windows\CurrentVersion\Uninstall\BririFen Touch"

    Public Enum RegistryRootTypes As Integer
        HKLM = 0        'HKEY_LOCAL_MACHINE
        HKCU = 1        'HKEY_CURRENT_USER
    End Enum

    ''' <summary>
    ''' Registry.GetValue yields Nothing when either the key or the value is missing, so both cases
    ''' return oDefaultValue.
    ''' </summary>
    Public Function ReadReg(sName As String, Optional oDefaultValue As Object = Nothing, Optional sPath As String = REGMainPath, Optional bRoot As RegistryRootTypes = RegistryRootTypes.HKCU) As Object

        Dim oRet As Object = Registry.GetValue(GetRegRootName(bRoot) & "\" & sPath, sName, Nothing)

        If oRet Is Nothing Then Return oDefaultValue Else Return oRet

    End Function

    ''' <summary>
    ''' Registry.SetValue creates the key if needed, so the first write under a new path needs no
    ''' setup.
    ''' </summary>
    Public Sub WriteReg(sName As String, Optional oValue As Object = Nothing, Optional sPath As String = REGMainPath, Optional bRoot As RegistryRootTypes = RegistryRootTypes.HKCU)

        Registry.SetValue(GetRegRootName(bRoot) & "\" & sPath, sName, oValue)

    End Sub

    ''' <summary>
    ''' Builds the root prefix that ReadReg and WriteReg join to the path, e.g. HKCU with
    ''' REGBoardPath gives "HKEY_CURRENT_USER\Software\BririFen 2\Board".
    ''' </summary>
    Public Function GetRegRootName(bRoot As RegistryRootTypes) As String

        If bRoot = RegistryRootTypes.HKCU Then GetRegRootName = "HKEY_CURRENT_USER" _
        Else If bRoot = RegistryRootTypes.HKLM Then GetRegRootName = "HKEY_LOCAL_MACHINE" Else GetRegRootName = ""

    End Function

    ''' <summary>
    ''' The key is opened writable because DeleteValue needs write access; a missing value raises
    ''' error 5, which is cleared without a message.
    ''' </summary>
    Public Sub DeleteReg(sName As String, Optional sPath As String = REGMainPath, Optional bRoot As RegistryRootTypes = RegistryRootTypes.HKCU)

        On Error GoTo EH

        Dim oKey As RegistryKey = Nothing

        If bRoot = RegistryRootTypes.HKCU Then
            oKey = Registry.CurrentUser.OpenSubKey(sPath, True)
        Else
            oKey = Registry.LocalMachine.OpenSubKey(sPath, True)
        End If
        oKey.DeleteValue(sName)

' Reached on success too, so the key is closed on every path before any error is reported.
EH:
        If oKey IsNot Nothing Then oKey.Close()
        If Err.Number = 5 Then
            Err.Clear()
        Else
            cConverter.ShowError(Err(), NameOf(DeleteReg))
        End If

    End Sub

    Public Function FileExists(sPath As String) As Boolean

        If sPath = "" Then Return False Else Return FileIO.FileSystem.FileExists(sPath)

    End Function

    Public Function FolderExists(sPath As String) As Boolean

        If sPath = "" Then Return False Else Return FileIO.FileSystem.DirectoryExists(sPath)

    End Function

    ''' <summary>
    ''' The dialog is late-bound, so any object exposing Multiselect, FileNames, Filter and
    ''' ShowDialog works. With multi-select, the chosen paths are joined with ";", e.g.
    ''' "a.txt;b.txt"; cancelling gives "".
    ''' </summary>
    Public Function GetFilePath(oDialog As Object, Optional sDefaultPath As String = "", Optional sDefaultFile As String = "", Optional sExtensions As String = "All Files|*.*", Optional bMultiSelect As Boolean = False) As String

        With oDialog

            If bMultiSelect = True Then .Multiselect = True

            .FileName = ""

            .Filter = sExtensions

            ' Mono's dialog refuses every path while its start folder is missing: a folder that is gone starts in the home folder.
            If sDefaultPath = "" OrElse Not IO.Directory.Exists(sDefaultPath) Then sDefaultPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            If sDefaultPath <> "" Then .InitialDirectory = sDefaultPath

            If sDefaultFile <> "" Then .FileName = sDefaultFile

            If .ShowDialog = DialogResult.OK Then

                If bMultiSelect = True Then GetFilePath = Join(.FileNames, ";") Else GetFilePath = .FileName

            Else

                GetFilePath = ""

            End If

        End With

    End Function

    ''' <summary>
    ''' On OK the chosen folder is passed through GetAbsolutePath, so callers always get a trailing
    ''' separator; cancelling gives "".
    ''' </summary>
    Public Function GetFolderPath(fDialog As FolderBrowserDialog, Optional sDefaultPath As String = "") As String

        With fDialog

            .ShowNewFolderButton = True

            If sDefaultPath <> "" Then .SelectedPath = sDefaultPath

            If .ShowDialog = DialogResult.OK Then GetFolderPath = GetAbsolutePath(.SelectedPath) Else GetFolderPath = ""

        End With

    End Function

    ''' <summary>
    ''' Appends "\" unless the trimmed path already ends in either separator, e.g. " C:\data "
    ''' becomes "C:\data\" and "/tmp/" is left as it is.
    ''' </summary>
    Public Function GetAbsolutePath(sPath As String) As String

        If sPath = "" Then Return ""

        sPath = Trim(sPath)

        If Right(sPath, 1) <> "\" And Right(sPath, 1) <> "/" Then sPath = sPath & "\"

        Return sPath

    End Function

    ''' <summary>
    ''' Keeps everything up to and including the last separator, e.g. "C:\a\b.txt" gives i = 4 and
    ''' returns "C:\a\"; a bare "b.txt" gives i = -1 and returns "".
    ''' </summary>
    Public Function GetPathOnly(sFilePath As String) As String

        Dim i As Integer = sFilePath.LastIndexOf("\")

        If i <= 0 Then i = sFilePath.LastIndexOf("/")

        Return Mid(sFilePath, 1, i + 1)

    End Function

    Public Function GetFileNameOnly(sFilePath As String) As String

        ' The last separator of either kind ends the folder part.
        Dim i As Integer = Math.Max(sFilePath.LastIndexOf("\"), sFilePath.LastIndexOf("/"))

        ' Mid is 1-based, so i + 2 starts just after the separator: "C:\a\b.txt" gives i = 4 and
        ' returns "b.txt". With no separator, i = -1 and the whole string is returned.
        Return Mid(sFilePath, i + 2, Len(sFilePath))

    End Function

    Public Function GetFileExtOnly(sFilePath As String) As String

        ' Only the last dot counts, so "a.tar.gz" gives "gz". Because the test is i > 0, a name
        ' that starts with its only dot returns "".
        Dim i As Integer = sFilePath.LastIndexOf(".")

        If i > 0 Then

            Return Mid(sFilePath, i + 2, Len(sFilePath))

        Else

            Return ""

        End If

    End Function

    Public Function GetFileIconBitmap(ByVal sFile As String) As Bitmap
        ' The file's associated icon as a bitmap; the icon itself is released.
        Dim oIcon As System.Drawing.Icon = System.Drawing.Icon.ExtractAssociatedIcon(sFile)
        Try
            Return oIcon.ToBitmap
        Finally
            oIcon.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Works on the name alone, so dots in folder names are ignored: "C:\a\b.txt" becomes "b.txt",
    ''' and i = 1 returns "b".
    ''' </summary>
    Public Function GetFileTitleOnly(sFilePath As String) As String

        Dim i As Integer

        sFilePath = GetFileNameOnly(sFilePath)

        i = sFilePath.LastIndexOf(".")

        If i > 0 Then

            Return Mid(sFilePath, 1, i)

        Else

            Return sFilePath

        End If

    End Function

    ''' <summary>
    ''' sFileExtension is used as a search pattern such as "*.xml". A missing folder returns an
    ''' empty array instead of letting GetFiles throw.
    ''' </summary>
    Public Function GetFileList(sPath As String, sFileExtension As String, Optional bRecursive As Boolean = True) As String()

        If FolderExists(sPath) = False Then

            Return {}

        Else

            If bRecursive = True Then
                Return System.IO.Directory.GetFiles(sPath, sFileExtension, IO.SearchOption.AllDirectories)
            Else
                Return System.IO.Directory.GetFiles(sPath, sFileExtension, IO.SearchOption.TopDirectoryOnly)
            End If

        End If

    End Function

    ''' <summary>
    ''' Returns whether the file is gone afterwards, so a path that never existed also counts as
    ''' success.
    ''' </summary>
    Public Function DeleteFile(sFilePath As String) As Boolean

        If FileExists(sFilePath) Then My.Computer.FileSystem.DeleteFile(sFilePath, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently, FileIO.UICancelOption.DoNothing)

        Return Not FileExists(sFilePath)

    End Function

    ''' <summary>
    ''' Removes the folder with all its contents; like DeleteFile, it reports true when nothing is
    ''' left at the path.
    ''' </summary>
    Public Function DeleteFolder(sPath As String) As Boolean

        If FolderExists(sPath) Then My.Computer.FileSystem.DeleteDirectory(sPath, FileIO.DeleteDirectoryOption.DeleteAllContents)

        Return Not FolderExists(sPath)

    End Function

    Public Function GetFileSize(sFile As String) As Long

        ' Any failure, such as a missing file, skips the Return, and the function falls through to
        ' its default of 0.
        On Error Resume Next
        Return (New IO.FileInfo(sFile)).Length

    End Function

    ''' <summary>
    ''' Each DataSet table and column becomes a "Table.Column" key, e.g.
    ''' &lt;Settings&gt;&lt;Width&gt;800&lt;/Width&gt;&lt;/Settings&gt; yields "Settings.Width" =
    ''' "800". Rows of the same table share keys, so the last row's values win.
    ''' </summary>
    Public Function ReadXMLFile(sFilePath As String) As Dictionary(Of String, String)

        On Error GoTo EH

        Dim dRet As New Dictionary(Of String, String)

        If FileExists(sFilePath) = False Then Return dRet

        Dim oXML As New Xml.XmlDocument
        Dim oDS As New DataSet

        ' With no resolver, no external resources referenced by the document are fetched while it
        ' loads.
        oXML.XmlResolver = Nothing
        oXML.Load(sFilePath)

        Dim oReader As New IO.StringReader(oXML.InnerXml)

        oDS.ReadXml(oReader)

        For Each oTable As DataTable In oDS.Tables
            For Each oRow As DataRow In oTable.Rows
                For Each oCol As DataColumn In oTable.Columns
                    dRet(oTable.TableName & "." & oCol.ColumnName) = oRow(oCol.ColumnName)
                Next
            Next
        Next

        oReader.Close()

        Return dRet

EH:
        cConverter.ShowError(Err(), NameOf(ReadXMLFile))

    End Function

    ''' <summary>
    ''' Writes one root element named sTreeName with a child element per entry, which ReadXMLFile
    ''' reads back as "sTreeName.Key". Keys become element names, so each must be a valid XML name.
    ''' </summary>
    Public Sub WriteXMLFile(sFilePath As String, sTreeName As String, dData As Dictionary(Of String, String))

        On Error GoTo EH

        Dim xwsSettings As New Xml.XmlWriterSettings

        xwsSettings.Indent = True

        Using oXML As Xml.XmlWriter = Xml.XmlWriter.Create(sFilePath, xwsSettings)

            oXML.WriteStartDocument()

            oXML.WriteStartElement(sTreeName)

            For Each oData As KeyValuePair(Of String, String) In dData
                oXML.WriteStartElement(oData.Key)
                oXML.WriteString(oData.Value)
                oXML.WriteEndElement()
            Next

            oXML.WriteEndElement()
            oXML.WriteEndDocument()

        End Using

EH:
        cConverter.ShowError(Err(), NameOf(WriteXMLFile))

    End Sub

    ''' <summary>
    ''' A missing file returns "", and an empty file is created first when bCreateIfNotExists is
    ''' set.
    ''' </summary>
    Public Function ReadTextFile(sFilePath As String, Optional bCreateIfNotExists As Boolean = False) As String

        On Error GoTo EH

        Dim sr As IO.StreamReader
        Dim readText As String

        If FileExists(sFilePath) = False Then
            If bCreateIfNotExists = True Then IO.File.CreateText(sFilePath).Close()
            Return ""
        End If

        sr = IO.File.OpenText(sFilePath)
        readText = sr.ReadToEnd()
        sr.Close()

        Return readText

EH:
        cConverter.ShowError(Err(), NameOf(ReadTextFile))

    End Function

    ''' <summary>
    ''' WriteAllText creates or overwrites the file. bShowError lets callers write without a dialog
    ''' appearing.
    ''' </summary>
    Public Function WriteTextFile(sFilePath As String, sText As String, Optional bShowError As Boolean = True) As String

        On Error GoTo EH

        IO.File.WriteAllText(sFilePath, sText)

EH:
        If bShowError = True Then
            cConverter.ShowError(Err(), NameOf(WriteTextFile))
        End If

    End Function

    ''' <summary>
    ''' The message is stored upper-cased, matching the upper-casing that GetServerMessage applies
    ''' when reading.
    ''' </summary>
    Public Sub SendServerMessage(sMessage As String)

        DBM("Message", Nothing, Nothing) = sMessage.ToUpper

    End Sub

    Public Sub BroadcastMessage(networkMessage As String, Optional lRegisteredID As Integer = 0)

        Dim LocationClause As String

        ' A positive lRegisteredID targets only that row, e.g. 7 gives "ID=7". Otherwise every row
        ' except this session's own RegisteredID is targeted.
        LocationClause = IIf(lRegisteredID > 0, "ID=" & lRegisteredID, "ID<>" & RegisteredID)

        If networkMessage = "" Then
            ' An empty message clears the queue of the targeted rows instead of appending.
            DBM.ExecuteNonQuery("UPDATE LoggedOn SET Message='' WHERE " & LocationClause, True, True)
        Else
            ' Appends "," plus the message, with quotes doubled for SQL, and the NOT LIKE test
            ' skips rows already holding it. Sending "REFRESH" twice to an empty row therefore
            ' leaves ",REFRESH" once.
            DBM.ExecuteNonQuery("UPDATE LoggedOn SET Message=ISNULL(Message,'')+'," & Replace(networkMessage, "'", "''") & "' WHERE " & LocationClause & " AND ISNULL(Message,'') NOT LIKE '%," & Replace(networkMessage, "'", "''") & "%'", True, True)
        End If

    End Sub

    Public Sub GetServerMessage()

        On Error GoTo EH

        ' Cleared first so that a failed read leaves "" rather than the previous message; error 5
        ' is passed over silently.
        ServerMessage = ""
        ServerMessage = DBM("Message", Nothing, Nothing).ToUpper

EH:
        If Err.Number <> 5 Then cConverter.ShowError(Err(), NameOf(GetServerMessage))

    End Sub

    Public Sub GetActionMessage()

        On Error GoTo EH

        RegisteredMessage = ""
        ' Reads this session's own LoggedOn row. It is reset beforehand for the same reason as in
        ' GetServerMessage.
        RegisteredMessage = DBM.GetFieldValue("Message", "LoggedOn", "ID=" & RegisteredID, "")

EH:
        If Err.Number <> 5 Then cConverter.ShowError(Err(), NameOf(GetActionMessage))

    End Sub

End Module
