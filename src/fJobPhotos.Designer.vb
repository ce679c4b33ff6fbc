<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fJobPhotos
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fJobPhotos))
        Me.panPhoto = New System.Windows.Forms.Panel()
        Me.picLoading = New System.Windows.Forms.PictureBox()
        Me.picPhoto = New System.Windows.Forms.PictureBox()
        Me.lblClickHere = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.panThumbsContainer = New System.Windows.Forms.Panel()
        Me.panThumbs = New System.Windows.Forms.Panel()
        Me.picAddArrow = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblPhotoPosition = New System.Windows.Forms.Label()
        Me.butOpenImage = New PPControls.MetroButton()
        Me.butDeleteImage = New PPControls.MetroButton()
        Me.butAddImages = New PPControls.MetroButton()
        Me.butNext = New PPControls.MetroButton()
        Me.butPrevious = New PPControls.MetroButton()
        Me.panPhoto.SuspendLayout()
        CType(Me.picLoading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panThumbsContainer.SuspendLayout()
        CType(Me.picAddArrow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panPhoto
        '
        Me.panPhoto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panPhoto.AutoScroll = True
        Me.panPhoto.Controls.Add(Me.picLoading)
        Me.panPhoto.Controls.Add(Me.picPhoto)
        Me.panPhoto.Location = New System.Drawing.Point(47, 41)
        Me.panPhoto.Name = "panPhoto"
        Me.panPhoto.Padding = New System.Windows.Forms.Padding(10)
        Me.panPhoto.Size = New System.Drawing.Size(738, 462)
        Me.panPhoto.TabIndex = 1
        '
        'picLoading
        '
        Me.picLoading.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.picLoading.Image = CType(resources.GetObject("picLoading.Image"), System.Drawing.Image)
        Me.picLoading.Location = New System.Drawing.Point(270, 139)
        Me.picLoading.Name = "picLoading"
        Me.picLoading.Size = New System.Drawing.Size(200, 200)
        Me.picLoading.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLoading.TabIndex = 2
        Me.picLoading.TabStop = False
        Me.picLoading.WaitOnLoad = True
        '
        'picPhoto
        '
        Me.picPhoto.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.picPhoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPhoto.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.picPhoto.Location = New System.Drawing.Point(34, 23)
        Me.picPhoto.Name = "picPhoto"
        Me.picPhoto.Size = New System.Drawing.Size(670, 442)
        Me.picPhoto.TabIndex = 0
        Me.picPhoto.TabStop = False
        Me.picPhoto.Visible = False
        '
        'lblClickHere
        '
        Me.lblClickHere.AutoSize = True
        Me.lblClickHere.ForeColor = System.Drawing.Color.DimGray
        Me.lblClickHere.Location = New System.Drawing.Point(113, 109)
        Me.lblClickHere.Name = "lblClickHere"
        Me.lblClickHere.Size = New System.Drawing.Size(176, 20)
        Me.lblClickHere.TabIndex = 6
        Me.lblClickHere.Text = "Click here to add photos"
        Me.lblClickHere.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblClickHere.Visible = False
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStatus.ForeColor = System.Drawing.Color.Black
        Me.lblStatus.Location = New System.Drawing.Point(81, 246)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(670, 29)
        Me.lblStatus.TabIndex = 1
        Me.lblStatus.Text = "STATUS"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblStatus.Visible = False
        '
        'panThumbsContainer
        '
        Me.panThumbsContainer.BackColor = System.Drawing.Color.Black
        Me.panThumbsContainer.Controls.Add(Me.panThumbs)
        Me.panThumbsContainer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panThumbsContainer.Location = New System.Drawing.Point(0, 503)
        Me.panThumbsContainer.Name = "panThumbsContainer"
        Me.panThumbsContainer.Size = New System.Drawing.Size(832, 113)
        Me.panThumbsContainer.TabIndex = 2
        Me.panThumbsContainer.Visible = False
        '
        'panThumbs
        '
        Me.panThumbs.AutoScroll = True
        Me.panThumbs.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panThumbs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panThumbs.Location = New System.Drawing.Point(0, 0)
        Me.panThumbs.Name = "panThumbs"
        Me.panThumbs.Size = New System.Drawing.Size(832, 113)
        Me.panThumbs.TabIndex = 2
        '
        'picAddArrow
        '
        Me.picAddArrow.Image = CType(resources.GetObject("picAddArrow.Image"), System.Drawing.Image)
        Me.picAddArrow.Location = New System.Drawing.Point(32, 64)
        Me.picAddArrow.Name = "picAddArrow"
        Me.picAddArrow.Size = New System.Drawing.Size(65, 65)
        Me.picAddArrow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddArrow.TabIndex = 7
        Me.picAddArrow.TabStop = False
        Me.picAddArrow.Visible = False
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.White
        Me.ToolTip1.ForeColor = System.Drawing.Color.DimGray
        Me.ToolTip1.IsBalloon = True
        '
        'lblPhotoPosition
        '
        Me.lblPhotoPosition.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblPhotoPosition.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhotoPosition.Location = New System.Drawing.Point(314, 18)
        Me.lblPhotoPosition.Name = "lblPhotoPosition"
        Me.lblPhotoPosition.Size = New System.Drawing.Size(203, 20)
        Me.lblPhotoPosition.TabIndex = 3
        Me.lblPhotoPosition.Text = "Photo 0 / 0"
        Me.lblPhotoPosition.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPhotoPosition.Visible = False
        '
        'butOpenImage
        '
        Me.butOpenImage.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butOpenImage.AlignmentOffsetX = 8
        Me.butOpenImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOpenImage.BackColor = System.Drawing.Color.White
        Me.butOpenImage.BaseColor = System.Drawing.Color.White
        Me.butOpenImage.BorderColor = System.Drawing.Color.DarkGray
        Me.butOpenImage.BorderShape = PPControls.MetroButton.BorderShapeValues.Rectangle
        Me.butOpenImage.BorderSize = 2.0!
        Me.butOpenImage.ClickBackColor = System.Drawing.Color.Gainsboro
        Me.butOpenImage.ClickBorderColor = System.Drawing.Color.Empty
        Me.butOpenImage.ClickForeColor = System.Drawing.Color.Empty
        Me.butOpenImage.DisabledBackColor = System.Drawing.Color.Empty
        Me.butOpenImage.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butOpenImage.DisabledForeColor = System.Drawing.Color.Empty
        Me.butOpenImage.DisabledOpacity = 35.0!
        Me.butOpenImage.FocusBackColor = System.Drawing.Color.Empty
        Me.butOpenImage.FocusBorderColor = System.Drawing.Color.Empty
        Me.butOpenImage.FocusForeColor = System.Drawing.Color.Empty
        Me.butOpenImage.HoverBackColor = System.Drawing.Color.Empty
        Me.butOpenImage.HoverBorderColor = System.Drawing.Color.Black
        Me.butOpenImage.HoverForeColor = System.Drawing.Color.Empty
        Me.butOpenImage.Icon = Global.BririFen.My.Resources.Resources.folder1
        Me.butOpenImage.IconScaling = 100
        Me.butOpenImage.InvertIconColours = True
        Me.butOpenImage.Location = New System.Drawing.Point(791, 54)
        Me.butOpenImage.Name = "butOpenImage"
        Me.butOpenImage.Selected = False
        Me.butOpenImage.Size = New System.Drawing.Size(36, 36)
        Me.butOpenImage.TabIndex = 9
        Me.butOpenImage.Text = Nothing
        Me.butOpenImage.Visible = False
        '
        'butDeleteImage
        '
        Me.butDeleteImage.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butDeleteImage.AlignmentOffsetX = 8
        Me.butDeleteImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butDeleteImage.BackColor = System.Drawing.Color.White
        Me.butDeleteImage.BaseColor = System.Drawing.Color.White
        Me.butDeleteImage.BorderColor = System.Drawing.Color.DarkGray
        Me.butDeleteImage.BorderShape = PPControls.MetroButton.BorderShapeValues.Rectangle
        Me.butDeleteImage.BorderSize = 2.0!
        Me.butDeleteImage.ClickBackColor = System.Drawing.Color.Gainsboro
        Me.butDeleteImage.ClickBorderColor = System.Drawing.Color.Empty
        Me.butDeleteImage.ClickForeColor = System.Drawing.Color.Empty
        Me.butDeleteImage.DisabledBackColor = System.Drawing.Color.Empty
        Me.butDeleteImage.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butDeleteImage.DisabledForeColor = System.Drawing.Color.Empty
        Me.butDeleteImage.DisabledOpacity = 35.0!
        Me.butDeleteImage.FocusBackColor = System.Drawing.Color.Empty
        Me.butDeleteImage.FocusBorderColor = System.Drawing.Color.Empty
        Me.butDeleteImage.FocusForeColor = System.Drawing.Color.Empty
        Me.butDeleteImage.HoverBackColor = System.Drawing.Color.Empty
        Me.butDeleteImage.HoverBorderColor = System.Drawing.Color.Black
        Me.butDeleteImage.HoverForeColor = System.Drawing.Color.Empty
        Me.butDeleteImage.Icon = Global.BririFen.My.Resources.Resources.delete2
        Me.butDeleteImage.IconScaling = 100
        Me.butDeleteImage.InvertIconColours = True
        Me.butDeleteImage.Location = New System.Drawing.Point(791, 12)
        Me.butDeleteImage.Name = "butDeleteImage"
        Me.butDeleteImage.Selected = False
        Me.butDeleteImage.Size = New System.Drawing.Size(36, 36)
        Me.butDeleteImage.TabIndex = 8
        Me.butDeleteImage.Text = Nothing
        Me.butDeleteImage.Visible = False
        '
        'butAddImages
        '
        Me.butAddImages.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butAddImages.AlignmentOffsetX = 8
        Me.butAddImages.BackColor = System.Drawing.Color.White
        Me.butAddImages.BaseColor = System.Drawing.Color.White
        Me.butAddImages.BorderColor = System.Drawing.Color.DarkGray
        Me.butAddImages.BorderShape = PPControls.MetroButton.BorderShapeValues.Rectangle
        Me.butAddImages.BorderSize = 2.0!
        Me.butAddImages.ClickBackColor = System.Drawing.Color.Gainsboro
        Me.butAddImages.ClickBorderColor = System.Drawing.Color.Empty
        Me.butAddImages.ClickForeColor = System.Drawing.Color.Empty
        Me.butAddImages.DisabledBackColor = System.Drawing.Color.Empty
        Me.butAddImages.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butAddImages.DisabledForeColor = System.Drawing.Color.Empty
        Me.butAddImages.DisabledOpacity = 35.0!
        Me.butAddImages.FocusBackColor = System.Drawing.Color.Empty
        Me.butAddImages.FocusBorderColor = System.Drawing.Color.Empty
        Me.butAddImages.FocusForeColor = System.Drawing.Color.Empty
        Me.butAddImages.HoverBackColor = System.Drawing.Color.Empty
        Me.butAddImages.HoverBorderColor = System.Drawing.Color.Black
        Me.butAddImages.HoverForeColor = System.Drawing.Color.Empty
        Me.butAddImages.Icon = Global.BririFen.My.Resources.Resources.add2
        Me.butAddImages.IconScaling = 100
        Me.butAddImages.InvertIconColours = True
        Me.butAddImages.Location = New System.Drawing.Point(5, 12)
        Me.butAddImages.Name = "butAddImages"
        Me.butAddImages.Selected = False
        Me.butAddImages.Size = New System.Drawing.Size(36, 36)
        Me.butAddImages.TabIndex = 5
        Me.butAddImages.Text = Nothing
        Me.butAddImages.Visible = False
        '
        'butNext
        '
        Me.butNext.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butNext.AlignmentOffsetX = 8
        Me.butNext.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.butNext.BackColor = System.Drawing.Color.White
        Me.butNext.BaseColor = System.Drawing.Color.White
        Me.butNext.BorderColor = System.Drawing.Color.DarkGray
        Me.butNext.BorderShape = PPControls.MetroButton.BorderShapeValues.Rectangle
        Me.butNext.BorderSize = 2.0!
        Me.butNext.ClickBackColor = System.Drawing.Color.Gainsboro
        Me.butNext.ClickBorderColor = System.Drawing.Color.Empty
        Me.butNext.ClickForeColor = System.Drawing.Color.Empty
        Me.butNext.DisabledBackColor = System.Drawing.Color.Empty
        Me.butNext.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butNext.DisabledForeColor = System.Drawing.Color.Empty
        Me.butNext.DisabledOpacity = 35.0!
        Me.butNext.FocusBackColor = System.Drawing.Color.Empty
        Me.butNext.FocusBorderColor = System.Drawing.Color.Empty
        Me.butNext.FocusForeColor = System.Drawing.Color.Empty
        Me.butNext.HoverBackColor = System.Drawing.Color.Empty
        Me.butNext.HoverBorderColor = System.Drawing.Color.Black
        Me.butNext.HoverForeColor = System.Drawing.Color.Empty
        Me.butNext.Icon = CType(resources.GetObject("butNext.Icon"), System.Drawing.Image)
        Me.butNext.IconScaling = 100
        Me.butNext.InvertIconColours = False
        Me.butNext.Location = New System.Drawing.Point(791, 241)
        Me.butNext.Name = "butNext"
        Me.butNext.Selected = False
        Me.butNext.Size = New System.Drawing.Size(36, 36)
        Me.butNext.TabIndex = 4
        Me.butNext.Text = Nothing
        Me.butNext.Visible = False
        '
        'butPrevious
        '
        Me.butPrevious.Alignment = PPControls.MetroButton.AlignmentValues.Right
        Me.butPrevious.AlignmentOffsetX = 8
        Me.butPrevious.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.butPrevious.BackColor = System.Drawing.Color.White
        Me.butPrevious.BaseColor = System.Drawing.Color.White
        Me.butPrevious.BorderColor = System.Drawing.Color.DarkGray
        Me.butPrevious.BorderShape = PPControls.MetroButton.BorderShapeValues.Rectangle
        Me.butPrevious.BorderSize = 2.0!
        Me.butPrevious.ClickBackColor = System.Drawing.Color.Gainsboro
        Me.butPrevious.ClickBorderColor = System.Drawing.Color.Empty
        Me.butPrevious.ClickForeColor = System.Drawing.Color.Empty
        Me.butPrevious.DisabledBackColor = System.Drawing.Color.Empty
        Me.butPrevious.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butPrevious.DisabledForeColor = System.Drawing.Color.Empty
        Me.butPrevious.DisabledOpacity = 35.0!
        Me.butPrevious.FocusBackColor = System.Drawing.Color.Empty
        Me.butPrevious.FocusBorderColor = System.Drawing.Color.Empty
        Me.butPrevious.FocusForeColor = System.Drawing.Color.Empty
        Me.butPrevious.HoverBackColor = System.Drawing.Color.Empty
        Me.butPrevious.HoverBorderColor = System.Drawing.Color.Black
        Me.butPrevious.HoverForeColor = System.Drawing.Color.Empty
        Me.butPrevious.Icon = CType(resources.GetObject("butPrevious.Icon"), System.Drawing.Image)
        Me.butPrevious.IconScaling = 100
        Me.butPrevious.InvertIconColours = False
        Me.butPrevious.Location = New System.Drawing.Point(5, 241)
        Me.butPrevious.Name = "butPrevious"
        Me.butPrevious.Selected = False
        Me.butPrevious.Size = New System.Drawing.Size(36, 36)
        Me.butPrevious.TabIndex = 3
        Me.butPrevious.Text = Nothing
        Me.butPrevious.Visible = False
        '
        'fJobPhotos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(832, 616)
        Me.Controls.Add(Me.lblPhotoPosition)
        Me.Controls.Add(Me.butOpenImage)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblClickHere)
        Me.Controls.Add(Me.butDeleteImage)
        Me.Controls.Add(Me.picAddArrow)
        Me.Controls.Add(Me.butAddImages)
        Me.Controls.Add(Me.butNext)
        Me.Controls.Add(Me.butPrevious)
        Me.Controls.Add(Me.panPhoto)
        Me.Controls.Add(Me.panThumbsContainer)
        Me.Font = New System.Drawing.Font("Open Sans", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fJobPhotos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Job Photos"
        Me.panPhoto.ResumeLayout(False)
        Me.panPhoto.PerformLayout()
        CType(Me.picLoading, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panThumbsContainer.ResumeLayout(False)
        CType(Me.picAddArrow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panPhoto As Panel
    Friend WithEvents picPhoto As PictureBox
    Friend WithEvents lblStatus As Label
    Friend WithEvents panThumbsContainer As Panel
    Friend WithEvents panThumbs As Panel
    Friend WithEvents butPrevious As PPControls.MetroButton
    Friend WithEvents butNext As PPControls.MetroButton
    Friend WithEvents picLoading As PictureBox
    Friend WithEvents butAddImages As PPControls.MetroButton
    Friend WithEvents lblClickHere As Label
    Friend WithEvents picAddArrow As PictureBox
    Friend WithEvents OpenFileDialog As OpenFileDialog
    Friend WithEvents butDeleteImage As PPControls.MetroButton
    Friend WithEvents butOpenImage As PPControls.MetroButton
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lblPhotoPosition As Label
End Class
