' Shows one job's photos as a strip of scaled thumbnails with a larger, draggable and zoomable
' view of the selected photo, and lets users add or delete photo files when allowed. LoadForm
' reads the job row and decides whether editing is allowed. On Shown, LoadImages runs
' PreLoadImages on a worker thread, then builds one thumbnail per image and selects one through
' ShowPicture. Adding or deleting a photo calls UnloadImages and then LoadImages again with the
' same position. Images, ImageTable, thumbnail Tags and ActiveIndex all use the same 1-based
' positions, and navigation relies on panThumbs.Controls being in that same order.
Imports System.IO
Imports System.Threading
Imports XsysConverter
Imports PPControls

Public Class fJobPhotos
#Region "Properties"
    Property JobID As Long
    Property ParentJobForm As fJob

    ''' <summary>
    ''' Holds the job's database row as column name to text; IsLocked, OriginEMS, EstNum and JobNum
    ''' are read from it.
    ''' </summary>
    Private ItemData As New Dictionary(Of String, String)
    Private ImportedJob As Boolean
    Private ImageCount As Integer
    ''' <summary>
    ''' VB Collection (1-based) filled by PreLoadImages; each item is used as an image whose Tag
    ''' holds its file path.
    ''' </summary>
    Private Images As New Collection
    ''' <summary>
    ''' Maps each thumbnail position to its image's Tag, so a delete can find the file behind the
    ''' selected photo.
    ''' </summary>
    Private ImageTable As Dictionary(Of Integer, String)
    Private ActivePicture As PictureBox
    ''' <summary>
    ''' 1-based position of the selected thumbnail; 0 means nothing is selected.
    ''' </summary>
    Private ActiveIndex As Integer
    ''' <summary>
    ''' Fitted size of the large photo, used as the baseline that ZoomScale multiplies.
    ''' </summary>
    Private ActivePictureSize As New Size
    Private ZoomScale As Single = 1
    Private ZoomScaleDelta As Single = 0.0005
    Private DragOffset As Point
    Private DragStart As Point
    ''' <summary>
    ''' Shared by loading and importing; the UI thread waits on it in a DoEvents loop.
    ''' </summary>
    Private MyThread As Thread
#End Region

    ''' <summary>
    ''' Returns True only when lJobID is non-zero and a row is found; otherwise it ends without a
    ''' Return and gives the Boolean default, False.
    ''' </summary>
    Public Function LoadForm(ByRef fParent As fJob, ByVal lJobID As Long) As Boolean
        If Not lJobID = 0 Then
            ParentJobForm = fParent
            JobID = lJobID
            ItemData = DictionaryFromRSRow(DBM.OpenTable("*", "Jobs", "ID=" & lJobID, ""), 0)
            If Not ItemData Is Nothing Then
                ImportedJob = XsysConverter.cConverter.ToBool(ItemData("IsLocked"))
                ' A locked (imported) job can still be edited when Sync.UsingInternalImages
                ' reports that its origin uses internal images.
                CanEditImages = (Not ImportedJob) Or Sync.UsingInternalImages(ItemData("OriginEMS"))
                Return True
            End If
        End If
    End Function

    Private Sub fBoardTask_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Loading = True
        DoTranslation(Me)
        Loading = False

        ToolTip1.SetToolTip(butAddImages, Translate("Add"))
        ToolTip1.SetToolTip(butDeleteImage, Translate("Delete"))
        ToolTip1.SetToolTip(butOpenImage, Translate("Open"))
    End Sub

    Private Sub fJobPhotos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If Not ItemData Is Nothing Then
            RefreshView()
        End If
    End Sub

    Private Sub fBoardJobPhotos_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    ''' <summary>
    ''' Image resources are released while closing, before FormClosed disposes the form.
    ''' </summary>
    Private Sub fBoardJobPhotos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        UnloadImages()
    End Sub

    Public Sub RefreshView()
        LoadImages()
    End Sub

    ''' <summary>
    ''' iSelIndex is a 1-based position; 0 selects the first photo, and larger values are clamped,
    ''' so reloading at 5 after the fifth of five is deleted selects the new last photo, 4.
    ''' </summary>
    Private Sub LoadImages(Optional iSelIndex As Integer = 0)
        'check image path is set
        On Error GoTo L0

        picPhoto.Visible = False
        butDeleteImage.Enabled = False
        lblStatus.Text = ""

        ' Photos are loaded when editing is allowed, or for an imported job once a sync image path
        ' exists; otherwise only the status message shows.
        If CanEditImages Or (ImportedJob And Not SyncImagePath = "") Then
            If JobID > 0 Then
                'Get the job's image count. Threaded to show the loading image
                MyThread = New Thread(AddressOf PreLoadImages)
                MyThread.IsBackground = True
                MyThread.Start()   'Start the method in the background
                ' DoEvents keeps the form painting, including the loading picture, while this
                ' method waits for the worker so that ImageCount is final before it is read.
                While MyThread.IsAlive
                    System.Windows.Forms.Application.DoEvents()
                End While

                Dim bHaveImages As Boolean = ImageCount > 0
                picLoading.Visible = False
                lblPhotoPosition.Visible = False
                panPhoto.Visible = bHaveImages
                panThumbsContainer.Visible = bHaveImages

                butPrevious.Visible = bHaveImages
                butNext.Visible = bHaveImages

                butAddImages.Visible = CanEditImages
                butDeleteImage.Visible = bHaveImages And CanEditImages     'Only visible when a photo can be selected
                picAddArrow.Visible = Not bHaveImages And CanEditImages
                lblClickHere.Visible = Not bHaveImages And CanEditImages
                If ImageCount = 0 Then
                    lblStatus.Text = Translate("No photos for this job")
                Else
                    'LOAD ALL IMAGE FILES
                    Dim dRatio As Decimal
                    Dim dLeft As Decimal = 5
                    Dim iTop As Integer = 5
                    Dim picTemp As PictureBox
                    Dim ipicImage As Object

                    For iImageIndex As Integer = 1 To Images.Count
                        ipicImage = Images.Item(iImageIndex)
                        picTemp = New PictureBox
                        ' Every thumbnail has the same height: the panel height minus two 5-pixel
                        ' margins and the scrollbar. For example, with a panel 110 high and a
                        ' 17-pixel scrollbar that is 83, so a 1200x900 image gets ratio 83/900 and
                        ' becomes about 111x83.
                        dRatio = (panThumbs.Height - 2 * iTop - VScrollBarSize) / ipicImage.Height
                        With picTemp
                            .Height = ipicImage.Height * dRatio
                            .Width = ipicImage.Width * dRatio
                            .Top = iTop
                            .Left = dLeft
                            .BackgroundImageLayout = ImageLayout.Stretch
                            .BackgroundImage = ipicImage
                            .Cursor = Cursors.Hand
                            ' The 1-based position stored here is read back by ShowPicture as
                            ' ActiveIndex.
                            .Tag = iImageIndex
                            panThumbs.Controls.Add(picTemp)
                            AddHandler .Click, AddressOf ShowPicture
                            ' The next thumbnail starts 5 pixels past this one's right edge, and
                            ' the strip widens so its container can scroll.
                            dLeft = .Right + iTop
                            panThumbs.Width = dLeft
                        End With
                    Next

                    If iSelIndex > 0 Then
                        If iSelIndex > ImageCount Then
                            iSelIndex = ImageCount
                        End If
                    Else
                        iSelIndex = 1
                    End If
                    ' Controls is zero-based, hence iSelIndex - 1.
                    ShowPicture(panThumbs.Controls(iSelIndex - 1), Nothing)
                End If
            End If
        Else
            lblStatus.Text = Translate("Image path has not been set")
        End If
        picLoading.Visible = False
        lblStatus.Visible = (lblStatus.Text <> "")
        Exit Sub
L0:
        picLoading.Visible = False
        lblStatus.Visible = (lblStatus.Text <> "")
        ' Error number 7 continues at the next statement; any other error is reported.
        If Err.Number = 7 Then Resume Next
        ShowError(Err, "LoadImages")
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and only fills fields; LoadImages builds the controls once the
    ''' thread ends.
    ''' </summary>
    Private Sub PreLoadImages()
        On Error GoTo L0
        ImageTable = New Dictionary(Of Integer, String)
        Images = Sync.GetJobImages(ItemData("OriginEMS"), ItemData("EstNum"), ItemData("JobNum"), JobID, , False)
        ' Empty entries are dropped, so the thumbnails' positions, tags and ImageTable keys stay in step.
        For i As Integer = Images.Count To 1 Step -1
            If Images.Item(i) Is Nothing Then Images.Remove(i)
        Next

        ImageCount = Images.Count
        If ImageCount > 0 Then
            Dim oImage As Object
            For i As Integer = 1 To Images.Count
                oImage = Images.Item(i)
                If Not oImage Is Nothing Then
                    ' The Tag is read late-bound and is later used by butDeleteImage_Click as the
                    ' file to delete.
                    ImageTable(i) = oImage.Tag
                End If
            Next
        End If
L0:
        ShowError(Err, "LoadImages")
    End Sub

    ''' <summary>
    ''' Resets the view to empty so that LoadImages can rebuild it; the selection state is cleared
    ''' so ShowPicture starts with no highlighted border.
    ''' </summary>
    Private Sub UnloadImages()
        On Error Resume Next    'in case there are no images
        For Each picBox As PictureBox In panThumbs.Controls
            picBox.BackgroundImage.Dispose()  'not sure why this is needed when the panel clears... but it fix a memory problem
            picBox.BackgroundImage = Nothing
        Next

        'images are added twice. Once for display in panels and again into the images collection
        For i As Integer = Images.Count To 1 Step -1
            Images.Item(i).Dispose()
        Next

        picPhoto.Visible = False
        ' Controls are disposed from the end so that each removal leaves the lower indexes
        ' unchanged.
        For iCtl As Integer = panThumbs.Controls.Count - 1 To 0 Step -1
            panThumbs.Controls(iCtl).Dispose()
        Next
        panThumbs.Controls.Clear()
        Images = Nothing
        ImageTable = New Dictionary(Of Integer, String)
        ActiveIndex = 0
        ActivePicture = Nothing
    End Sub

    ''' <summary>
    ''' Picks the smaller of the height and width fit ratios and caps it at 1, so small photos are
    ''' never enlarged. For example, a 2000-wide, 1000-high image in an 800x600 panel gives fitH
    ''' 0.595 and fitW 0.395, so it is shown at 790x395 and centred.
    ''' </summary>
    Private Sub ShowPicture(sender As Object, e As EventArgs)
        On Error Resume Next
        'Highlights the target PictureBox control and shows the photo in the lg image frame
        Dim picSender As PictureBox = sender

        If ActivePicture IsNot Nothing Then ActivePicture.BorderStyle = BorderStyle.None
        ActivePicture = picSender
        ActivePicture.BorderStyle = BorderStyle.FixedSingle
        ActiveIndex = XsysConverter.cConverter.ToInt(ActivePicture.Tag)

        With picPhoto
            Dim ipicImage As Image = ActivePicture.BackgroundImage
            Dim dFitH As Decimal = (panPhoto.Height - 5) / ipicImage.Height
            Dim dFitW As Decimal = (panPhoto.Width - 10) / ipicImage.Width
            Dim dFactor As Decimal = IIf(dFitH < dFitW, dFitH, dFitW)
            If dFactor > 1 Then
                dFactor = 1
            End If
            .Height = ipicImage.Height * dFactor
            .Width = ipicImage.Width * dFactor
            .Left = panPhoto.Width / 2 - .Width / 2
            .Top = panPhoto.Height / 2 - .Height / 2 + 5
            .BackgroundImageLayout = ImageLayout.Stretch
            .BackgroundImage = ipicImage
            .Visible = True
        End With

        ' The fitted size becomes the zoom baseline, and each newly shown photo starts unzoomed.
        ActivePictureSize = picPhoto.Size
        ZoomScale = 1
        panThumbs.ScrollControlIntoView(ActivePicture)
        butPrevious.Enabled = (ActiveIndex > 1)
        butNext.Enabled = (ActiveIndex < ImageCount)
        butDeleteImage.Enabled = (ActiveIndex > 0)
        butOpenImage.Enabled = (ActiveIndex > 0)
        lblPhotoPosition.Text = Translate("Photo") & " " & ActiveIndex & " / " & ImageCount
        lblPhotoPosition.Visible = True
    End Sub

    ''' <summary>
    ''' Set by AddImages on the worker thread and read by butAddImages_Click once the thread has
    ''' ended.
    ''' </summary>
    Dim HaveImportedImages As Boolean
    Dim ImagesToImport() As String

    ''' <summary>
    ''' ImagesToImport must be filled before this starts; every file is tried, and each failure gets
    ''' its own message without stopping the rest.
    ''' </summary>
    Private Sub AddImages()
        On Error GoTo L0

        HaveImportedImages = False
        For ifiles As Integer = 0 To UBound(ImagesToImport)
            If ImportPhoto(JobID, ItemData("JobNum"), ImagesToImport(ifiles)) Then
                HaveImportedImages = True
            Else
                Msg(Translate("Failed to import image") & ":" & vbCrLf & ImagesToImport(ifiles))
            End If
        Next

        Exit Sub
L0:
        ShowError(Err, "AddImages")
    End Sub


#Region "PICTURE EVENTS"
    Private Sub panPhoto_Click(sender As Object, e As EventArgs) Handles panPhoto.Click
        ' Clicking the empty photo area closes the form when the job has no photos.
        If ImageCount = 0 Then Close()
    End Sub

    Private Sub butPrevious_MouseUp(sender As Object, e As MouseEventArgs) Handles butPrevious.MouseUp
        If ActiveIndex > 0 Then
            ' ActiveIndex is 1-based while Controls is zero-based, so ActiveIndex - 2 is the
            ' previous thumbnail and ActiveIndex (in butNext) is the next one.
            ShowPicture(panThumbs.Controls(ActiveIndex - 2), e)
        End If
    End Sub

    Private Sub butNext_MouseUp(sender As Object, e As MouseEventArgs) Handles butNext.MouseUp
        If ActiveIndex < ImageCount Then
            ShowPicture(panThumbs.Controls(ActiveIndex), e)
        End If
    End Sub

    Private Sub butAddImages_Click(sender As Object, e As EventArgs) Handles butAddImages.Click
        'lets user select photos to be imported
        'then loops though the file array. running the import procedure on each file
        On Error GoTo L0

        ' Starts in the sync image folder for imported jobs; otherwise it starts in the last
        ' folder used, falling back to ImagePath.
        Dim dLastImagePath As String = IIf(ImportedJob, SyncImagePath, ReadReg("LastImagePath", ImagePath))
        Dim sFiles As String = GetFilePath(OpenFileDialog, dLastImagePath, , "Supported Images|*.jpg;*.jpeg;*.png;*.bmp;*.gif")
        If sFiles = "" Then Exit Sub    'dialog cancel
        ' The chosen files come back as one string and are split on ";" into individual paths.
        ImagesToImport = sFiles.Split(";")
        ' Only non-imported jobs remember the folder of the first chosen file.
        If Not ImportedJob And ImagesToImport.Length > 0 Then WriteReg("LastImagePath", GetPathOnly(ImagesToImport(0)))

        picPhoto.Visible = False
        lblStatus.Visible = False
        picLoading.Visible = True

        'Import images. Threaded to show the loading image
        MyThread = New Thread(AddressOf AddImages)
        MyThread.IsBackground = True
        MyThread.Start()   'Start the method in the background
        While MyThread.IsAlive
            System.Windows.Forms.Application.DoEvents()
        End While

        ' After a successful import, the photos are reloaded at the previously selected position.
        If HaveImportedImages Then
            Dim iActiveIndex As Integer = ActiveIndex
            UnloadImages()
            LoadImages(iActiveIndex)
        Else
            picLoading.Visible = False
            ' With nothing imported, the previous view is restored instead of reloading.
            picPhoto.Visible = panThumbs.Controls.Count > 0
            lblStatus.Visible = Not picPhoto.Visible
        End If
        Exit Sub
L0:
        ShowError(Err, "butAddImages")
    End Sub

    Private CanEditImages As Boolean


    Private Sub butDeleteImage_Click(sender As Object, e As EventArgs) Handles butDeleteImage.Click
        ' After the file is deleted, reloading at the same position selects the photo that moves
        ' into that slot, or the new last photo.
        Dim sImagePath As String = ImageTable(ActiveIndex)
        Dim istartIndex As Integer = ActiveIndex

        If DeleteFile(sImagePath) Then
            UnloadImages()
            LoadImages(istartIndex)
        End If
    End Sub

    Private Sub panThumbs_ControlRemoved(sender As Object, e As ControlEventArgs) Handles panThumbs.ControlRemoved
        ' Keeps the delete button hidden while UnloadImages empties the strip.
        butDeleteImage.Visible = (panThumbs.Controls.Count > 0) And CanEditImages
    End Sub

    Private Sub picPhoto_MouseDown(sender As Object, e As MouseEventArgs) Handles picPhoto.MouseDown
        'get the starting coordinates to allow drag movement of the image
        DragOffset = picPhoto.Location
        ' Screen coordinates are used so the drag stays correct as picPhoto itself moves under the
        ' cursor.
        DragStart = MousePosition
    End Sub

    Private Sub picPhoto_MouseMove(sender As Object, e As MouseEventArgs) Handles picPhoto.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            picPhoto.Left = MousePosition.X - DragStart.X + DragOffset.X
            picPhoto.Top = MousePosition.Y - DragStart.Y + DragOffset.Y
        End If
    End Sub

    'scale the image
    Private Sub picPhoto_MouseWheel(sender As Object, e As MouseEventArgs) Handles picPhoto.MouseWheel
        If Not ActivePicture Is Nothing Then
            ' Each wheel event changes the scale by a fixed step, whatever the size of e.Delta.
            ' The step grows with the photo's current area; for a 400x300 view it is the square
            ' root of 120000, about 346, times 0.0001, which is about 0.035.
            ZoomScaleDelta = (picPhoto.Width * picPhoto.Height) ^ 0.5 * 0.0001
            If e.Delta < 0 Then   'shrink
                ZoomScale -= ZoomScaleDelta
            ElseIf e.Delta > 0 Then    'grow
                ZoomScale += ZoomScaleDelta
            End If
            If Not e.Delta = 0 Then
                ' The new size is always the baseline times the running scale, so rounding does
                ' not build up over repeated steps.
                picPhoto.Size = New Size(ActivePictureSize.Width * ZoomScale, ActivePictureSize.Height * ZoomScale)
            End If
        End If
    End Sub
#End Region

    Private Sub butNext_Click(sender As Object, e As EventArgs)
    End Sub
End Class
