Module mImaging

    ''' <summary>
    ''' Saves a resized JPEG copy under ImagePath in a folder named "&lt;job number&gt;-&lt;job
    ''' id&gt;", under the source file's name with the .jpg extension (the photos are listed by
    ''' *.jpg). Returns False only when that folder cannot be created.
    ''' </summary>
    Public Function ImportPhoto(lJobID As Long, sJobNum As String, sFilePath As String) As Boolean

        Dim sImageFullPath As String = ImagePath & sJobNum & "-" & lJobID & "\"
        If Not FolderExists(sImageFullPath) Then MkDir(sImageFullPath)

        If Not FolderExists(sImageFullPath) Then Return False

        Dim sNewImagePath As String = sImageFullPath & IO.Path.ChangeExtension(GetFileNameOnly(sFilePath), ".jpg")

        Dim imgImage As Image = Image.FromFile(sFilePath)
        Dim lMaximumSize As Long = 1280
        Dim imgNew As Image = ResizeImage(imgImage, lMaximumSize)
        ' GDI+ writes to the path as given, so its separators are made the platform's own.
        imgNew.Save(sNewImagePath.Replace("\", IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Jpeg)
        ' Image.FromFile keeps the source file locked until the image is disposed.
        imgImage.Dispose()
        imgNew.Dispose()

        Return True

    End Function

    Private Function ResizeImage(image As Image, lMaximumPixelSize As Long) As Image

        'Calculate new width, height and porportion
        Dim width As Integer = image.Width
        Dim height As Integer = image.Height
        ' The smaller ratio fits the longest side to the limit. For example, 4000x3000 gives 0.32
        ' and 0.4267, so the result is 1280x960. Smaller images are scaled up.
        Dim pWidth As Single = (CSng(lMaximumPixelSize) / CSng(width))
        Dim pHeight As Single = (CSng(lMaximumPixelSize) / CSng(height))
        Dim pPercent As Single = If(pHeight < pWidth, pHeight, pWidth)

        'Determine new width and height
        Dim newWidth As Integer = Convert.ToInt32(width * pPercent)
        Dim newHeight As Integer = Convert.ToInt32(height * pPercent)

        'Apply new dimensions
        Dim newImage As Image = New Bitmap(newWidth, newHeight)
        Using graphicsHandle As Graphics = System.Drawing.Graphics.FromImage(newImage)
            graphicsHandle.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic 'Set interpolation mode to Bicubic
            graphicsHandle.DrawImage(image, 0, 0, newWidth, newHeight) 'Draw image onto new image using new width/height
        End Using

        'Return new image
        Return newImage

    End Function

End Module
