<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class fJob
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.panLeft = New System.Windows.Forms.Panel()
        Me.panTabs = New System.Windows.Forms.FlowLayoutPanel()
        Me.butTabDetails = New PPControls.MetroButton()
        Me.butTabNotes = New PPControls.MetroButton()
        Me.butTabPhotos = New PPControls.MetroButton()
        Me.butTabFiles = New PPControls.MetroButton()
        Me.butTabForms = New PPControls.MetroButton()
        Me.panForm = New System.Windows.Forms.Panel()
        Me.panBottom = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.butCancel = New PPControls.MetroButton()
        Me.butOk = New PPControls.MetroButton()
        Me.butSave = New PPControls.MetroButton()
        Me.butStatusReport = New PPControls.MetroButton()
        Me.lblEdit = New System.Windows.Forms.Label()
        Me.panTop = New System.Windows.Forms.Panel()
        Me.panHeader = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblJob = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblCustomer = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblVehicle = New System.Windows.Forms.Label()
        Me.panLeft.SuspendLayout()
        Me.panTabs.SuspendLayout()
        Me.panBottom.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.panTop.SuspendLayout()
        Me.panHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'panLeft
        '
        Me.panLeft.BackColor = System.Drawing.Color.DimGray
        Me.panLeft.Controls.Add(Me.panTabs)
        Me.panLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.panLeft.Location = New System.Drawing.Point(0, 48)
        Me.panLeft.Name = "panLeft"
        Me.panLeft.Size = New System.Drawing.Size(95, 639)
        Me.panLeft.TabIndex = 33
        '
        'panTabs
        '
        Me.panTabs.BackColor = System.Drawing.Color.DimGray
        Me.panTabs.Controls.Add(Me.butTabDetails)
        Me.panTabs.Controls.Add(Me.butTabNotes)
        Me.panTabs.Controls.Add(Me.butTabPhotos)
        Me.panTabs.Controls.Add(Me.butTabFiles)
        Me.panTabs.Controls.Add(Me.butTabForms)
        Me.panTabs.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTabs.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.panTabs.Location = New System.Drawing.Point(0, 0)
        Me.panTabs.Name = "panTabs"
        Me.panTabs.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.panTabs.Size = New System.Drawing.Size(95, 371)
        Me.panTabs.TabIndex = 75
        '
        'butTabDetails
        '
        Me.butTabDetails.Alignment = PPControls.MetroButton.AlignmentValues.Left
        Me.butTabDetails.AlignmentOffsetX = 8
        Me.butTabDetails.BackColor = System.Drawing.Color.Gray
        Me.butTabDetails.BaseColor = System.Drawing.Color.Gray
        Me.butTabDetails.BorderColor = System.Drawing.Color.Empty
        Me.butTabDetails.BorderShape = PPControls.MetroButton.BorderShapeValues.Rounded
        Me.butTabDetails.BorderSize = 2!
        Me.butTabDetails.ClickBackColor = System.Drawing.Color.Empty
        Me.butTabDetails.ClickBorderColor = System.Drawing.Color.Empty
        Me.butTabDetails.ClickForeColor = System.Drawing.Color.Empty
        Me.butTabDetails.DisabledBackColor = System.Drawing.Color.Empty
        Me.butTabDetails.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butTabDetails.DisabledForeColor = System.Drawing.Color.Empty
        Me.butTabDetails.DisabledOpacity = 35.0!
        Me.butTabDetails.FocusBackColor = System.Drawing.Color.Empty
        Me.butTabDetails.FocusBorderColor = System.Drawing.Color.Empty
        Me.butTabDetails.FocusForeColor = System.Drawing.Color.Empty
        Me.butTabDetails.ForeColor = System.Drawing.Color.LightGray
        Me.butTabDetails.HoverBackColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.butTabDetails.HoverBorderColor = System.Drawing.Color.Empty
        Me.butTabDetails.HoverForeColor = System.Drawing.Color.White
        Me.butTabDetails.Icon = Nothing
        Me.butTabDetails.IconScaling = 100
        Me.butTabDetails.InvertIconColours = False
        Me.butTabDetails.Location = New System.Drawing.Point(14, 3)
        Me.butTabDetails.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.butTabDetails.Name = "butTabDetails"
        Me.butTabDetails.Selected = False
        Me.butTabDetails.Size = New System.Drawing.Size(81, 49)
        Me.butTabDetails.TabIndex = 32
        Me.butTabDetails.Text = "Details"
        '
        'butTabNotes
        '
        Me.butTabNotes.Alignment = PPControls.MetroButton.AlignmentValues.Left
        Me.butTabNotes.AlignmentOffsetX = 8
        Me.butTabNotes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butTabNotes.BackColor = System.Drawing.Color.Gray
        Me.butTabNotes.BaseColor = System.Drawing.Color.Gray
        Me.butTabNotes.BorderColor = System.Drawing.Color.Empty
        Me.butTabNotes.BorderShape = PPControls.MetroButton.BorderShapeValues.Rounded
        Me.butTabNotes.BorderSize = 2!
        Me.butTabNotes.ClickBackColor = System.Drawing.Color.Empty
        Me.butTabNotes.ClickBorderColor = System.Drawing.Color.Empty
        Me.butTabNotes.ClickForeColor = System.Drawing.Color.Empty
        Me.butTabNotes.DisabledBackColor = System.Drawing.Color.Empty
        Me.butTabNotes.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butTabNotes.DisabledForeColor = System.Drawing.Color.Empty
        Me.butTabNotes.DisabledOpacity = 35.0!
        Me.butTabNotes.FocusBackColor = System.Drawing.Color.Empty
        Me.butTabNotes.FocusBorderColor = System.Drawing.Color.Empty
        Me.butTabNotes.FocusForeColor = System.Drawing.Color.Empty
        Me.butTabNotes.ForeColor = System.Drawing.Color.LightGray
        Me.butTabNotes.HoverBackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.butTabNotes.HoverBorderColor = System.Drawing.Color.Empty
        Me.butTabNotes.HoverForeColor = System.Drawing.Color.White
        Me.butTabNotes.Icon = Nothing
        Me.butTabNotes.IconScaling = 100
        Me.butTabNotes.InvertIconColours = False
        Me.butTabNotes.Location = New System.Drawing.Point(14, 58)
        Me.butTabNotes.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.butTabNotes.Name = "butTabNotes"
        Me.butTabNotes.Selected = False
        Me.butTabNotes.Size = New System.Drawing.Size(81, 49)
        Me.butTabNotes.TabIndex = 33
        Me.butTabNotes.Text = "Notes"
        '
        'butTabPhotos
        '
        Me.butTabPhotos.Alignment = PPControls.MetroButton.AlignmentValues.Left
        Me.butTabPhotos.AlignmentOffsetX = 8
        Me.butTabPhotos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butTabPhotos.BackColor = System.Drawing.Color.Gray
        Me.butTabPhotos.BaseColor = System.Drawing.Color.Gray
        Me.butTabPhotos.BorderColor = System.Drawing.Color.Empty
        Me.butTabPhotos.BorderShape = PPControls.MetroButton.BorderShapeValues.Rounded
        Me.butTabPhotos.BorderSize = 2!
        Me.butTabPhotos.ClickBackColor = System.Drawing.Color.Empty
        Me.butTabPhotos.ClickBorderColor = System.Drawing.Color.Empty
        Me.butTabPhotos.ClickForeColor = System.Drawing.Color.Empty
        Me.butTabPhotos.DisabledBackColor = System.Drawing.Color.Empty
        Me.butTabPhotos.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butTabPhotos.DisabledForeColor = System.Drawing.Color.Empty
        Me.butTabPhotos.DisabledOpacity = 35.0!
        Me.butTabPhotos.FocusBackColor = System.Drawing.Color.Empty
        Me.butTabPhotos.FocusBorderColor = System.Drawing.Color.Empty
        Me.butTabPhotos.FocusForeColor = System.Drawing.Color.Empty
        Me.butTabPhotos.ForeColor = System.Drawing.Color.LightGray
        Me.butTabPhotos.HoverBackColor = System.Drawing.Color.DarkOrchid
        Me.butTabPhotos.HoverBorderColor = System.Drawing.Color.Empty
        Me.butTabPhotos.HoverForeColor = System.Drawing.Color.White
        Me.butTabPhotos.Icon = Nothing
        Me.butTabPhotos.IconScaling = 100
        Me.butTabPhotos.InvertIconColours = False
        Me.butTabPhotos.Location = New System.Drawing.Point(14, 113)
        Me.butTabPhotos.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.butTabPhotos.Name = "butTabPhotos"
        Me.butTabPhotos.Selected = False
        Me.butTabPhotos.Size = New System.Drawing.Size(81, 49)
        Me.butTabPhotos.TabIndex = 34
        Me.butTabPhotos.Text = "Photos"
        '
        'butTabFiles
        '
        Me.butTabFiles.Alignment = PPControls.MetroButton.AlignmentValues.Left
        Me.butTabFiles.AlignmentOffsetX = 8
        Me.butTabFiles.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butTabFiles.BackColor = System.Drawing.Color.Gray
        Me.butTabFiles.BaseColor = System.Drawing.Color.Gray
        Me.butTabFiles.BorderColor = System.Drawing.Color.Empty
        Me.butTabFiles.BorderShape = PPControls.MetroButton.BorderShapeValues.Rounded
        Me.butTabFiles.BorderSize = 2!
        Me.butTabFiles.ClickBackColor = System.Drawing.Color.Empty
        Me.butTabFiles.ClickBorderColor = System.Drawing.Color.Empty
        Me.butTabFiles.ClickForeColor = System.Drawing.Color.Empty
        Me.butTabFiles.DisabledBackColor = System.Drawing.Color.Empty
        Me.butTabFiles.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butTabFiles.DisabledForeColor = System.Drawing.Color.Empty
        Me.butTabFiles.DisabledOpacity = 35.0!
        Me.butTabFiles.FocusBackColor = System.Drawing.Color.Empty
        Me.butTabFiles.FocusBorderColor = System.Drawing.Color.Empty
        Me.butTabFiles.FocusForeColor = System.Drawing.Color.Empty
        Me.butTabFiles.ForeColor = System.Drawing.Color.LightGray
        Me.butTabFiles.HoverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.butTabFiles.HoverBorderColor = System.Drawing.Color.Empty
        Me.butTabFiles.HoverForeColor = System.Drawing.Color.White
        Me.butTabFiles.Icon = Nothing
        Me.butTabFiles.IconScaling = 100
        Me.butTabFiles.InvertIconColours = False
        Me.butTabFiles.Location = New System.Drawing.Point(14, 168)
        Me.butTabFiles.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.butTabFiles.Name = "butTabFiles"
        Me.butTabFiles.Selected = False
        Me.butTabFiles.Size = New System.Drawing.Size(81, 49)
        Me.butTabFiles.TabIndex = 35
        Me.butTabFiles.Text = "Files"
        '
        'butTabForms
        '
        Me.butTabForms.Alignment = PPControls.MetroButton.AlignmentValues.Left
        Me.butTabForms.AlignmentOffsetX = 8
        Me.butTabForms.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butTabForms.BackColor = System.Drawing.Color.Gray
        Me.butTabForms.BaseColor = System.Drawing.Color.Gray
        Me.butTabForms.BorderColor = System.Drawing.Color.Empty
        Me.butTabForms.BorderShape = PPControls.MetroButton.BorderShapeValues.Rounded
        Me.butTabForms.BorderSize = 2!
        Me.butTabForms.ClickBackColor = System.Drawing.Color.Empty
        Me.butTabForms.ClickBorderColor = System.Drawing.Color.Empty
        Me.butTabForms.ClickForeColor = System.Drawing.Color.Empty
        Me.butTabForms.DisabledBackColor = System.Drawing.Color.Empty
        Me.butTabForms.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butTabForms.DisabledForeColor = System.Drawing.Color.Empty
        Me.butTabForms.DisabledOpacity = 35.0!
        Me.butTabForms.FocusBackColor = System.Drawing.Color.Empty
        Me.butTabForms.FocusBorderColor = System.Drawing.Color.Empty
        Me.butTabForms.FocusForeColor = System.Drawing.Color.Empty
        Me.butTabForms.ForeColor = System.Drawing.Color.LightGray
        Me.butTabForms.HoverBackColor = System.Drawing.Color.Orange
        Me.butTabForms.HoverBorderColor = System.Drawing.Color.Empty
        Me.butTabForms.HoverForeColor = System.Drawing.Color.White
        Me.butTabForms.Icon = Nothing
        Me.butTabForms.IconScaling = 100
        Me.butTabForms.InvertIconColours = False
        Me.butTabForms.Location = New System.Drawing.Point(14, 223)
        Me.butTabForms.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.butTabForms.Name = "butTabForms"
        Me.butTabForms.Selected = False
        Me.butTabForms.Size = New System.Drawing.Size(81, 49)
        Me.butTabForms.TabIndex = 36
        Me.butTabForms.Text = "eForms"
        '
        'panForm
        '
        Me.panForm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panForm.Location = New System.Drawing.Point(95, 48)
        Me.panForm.Name = "panForm"
        Me.panForm.Size = New System.Drawing.Size(839, 585)
        Me.panForm.TabIndex = 34
        '
        'panBottom
        '
        Me.panBottom.BackColor = System.Drawing.Color.DimGray
        Me.panBottom.Controls.Add(Me.FlowLayoutPanel1)
        Me.panBottom.Controls.Add(Me.butStatusReport)
        Me.panBottom.Controls.Add(Me.lblEdit)
        Me.panBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panBottom.ForeColor = System.Drawing.Color.White
        Me.panBottom.Location = New System.Drawing.Point(95, 633)
        Me.panBottom.Name = "panBottom"
        Me.panBottom.Size = New System.Drawing.Size(839, 54)
        Me.panBottom.TabIndex = 73
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.Controls.Add(Me.butCancel)
        Me.FlowLayoutPanel1.Controls.Add(Me.butOk)
        Me.FlowLayoutPanel1.Controls.Add(Me.butSave)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(523, 7)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(316, 47)
        Me.FlowLayoutPanel1.TabIndex = 48
        '
        'butCancel
        '
        Me.butCancel.Alignment = PPControls.MetroButton.AlignmentValues.Left
        Me.butCancel.AlignmentOffsetX = 8
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.BackColor = System.Drawing.Color.DimGray
        Me.butCancel.BaseColor = System.Drawing.Color.DimGray
        Me.butCancel.BorderColor = System.Drawing.Color.Gray
        Me.butCancel.BorderShape = PPControls.MetroButton.BorderShapeValues.Rounded
        Me.butCancel.BorderSize = 2!
        Me.butCancel.ClickBackColor = System.Drawing.Color.DarkGray
        Me.butCancel.ClickBorderColor = System.Drawing.Color.Empty
        Me.butCancel.ClickForeColor = System.Drawing.Color.Empty
        Me.butCancel.DisabledBackColor = System.Drawing.Color.Empty
        Me.butCancel.DisabledBorderColor = System.Drawing.Color.Transparent
        Me.butCancel.DisabledForeColor = System.Drawing.Color.Gray
        Me.butCancel.DisabledOpacity = 35.0!
        Me.butCancel.FocusBackColor = System.Drawing.Color.Empty
        Me.butCancel.FocusBorderColor = System.Drawing.Color.Empty
        Me.butCancel.FocusForeColor = System.Drawing.Color.White
        Me.butCancel.ForeColor = System.Drawing.Color.LightGray
        Me.butCancel.HoverBackColor = System.Drawing.Color.Gray
        Me.butCancel.HoverBorderColor = System.Drawing.Color.DarkGray
        Me.butCancel.HoverForeColor = System.Drawing.Color.White
        Me.butCancel.Icon = Nothing
        Me.butCancel.IconScaling = 100
        Me.butCancel.InvertIconColours = False
        Me.butCancel.Location = New System.Drawing.Point(224, 0)
        Me.butCancel.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Selected = False
        Me.butCancel.Size = New System.Drawing.Size(84, 41)
        Me.butCancel.TabIndex = 20
        Me.butCancel.Text = "Close"
        '
        'butOk
        '
        Me.butOk.Alignment = PPControls.MetroButton.AlignmentValues.Left
        Me.butOk.AlignmentOffsetX = 8
        Me.butOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOk.BackColor = System.Drawing.Color.DimGray
        Me.butOk.BaseColor = System.Drawing.Color.DimGray
        Me.butOk.BorderColor = System.Drawing.Color.Gray
        Me.butOk.BorderShape = PPControls.MetroButton.BorderShapeValues.Rounded
        Me.butOk.BorderSize = 2!
        Me.butOk.ClickBackColor = System.Drawing.Color.DarkGray
        Me.butOk.ClickBorderColor = System.Drawing.Color.Empty
        Me.butOk.ClickForeColor = System.Drawing.Color.Empty
        Me.butOk.DisabledBackColor = System.Drawing.Color.Empty
        Me.butOk.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butOk.DisabledForeColor = System.Drawing.Color.Empty
        Me.butOk.DisabledOpacity = 35.0!
        Me.butOk.FocusBackColor = System.Drawing.Color.Empty
        Me.butOk.FocusBorderColor = System.Drawing.Color.Empty
        Me.butOk.FocusForeColor = System.Drawing.Color.White
        Me.butOk.ForeColor = System.Drawing.Color.LightGray
        Me.butOk.HoverBackColor = System.Drawing.Color.Gray
        Me.butOk.HoverBorderColor = System.Drawing.Color.DarkGray
        Me.butOk.HoverForeColor = System.Drawing.Color.White
        Me.butOk.Icon = Nothing
        Me.butOk.IconScaling = 100
        Me.butOk.InvertIconColours = False
        Me.butOk.Location = New System.Drawing.Point(91, 0)
        Me.butOk.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.butOk.Name = "butOk"
        Me.butOk.Selected = False
        Me.butOk.Size = New System.Drawing.Size(127, 41)
        Me.butOk.TabIndex = 22
        Me.butOk.Text = "Save & Close"
        '
        'butSave
        '
        Me.butSave.Alignment = PPControls.MetroButton.AlignmentValues.Left
        Me.butSave.AlignmentOffsetX = 8
        Me.butSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSave.BackColor = System.Drawing.Color.DimGray
        Me.butSave.BaseColor = System.Drawing.Color.DimGray
        Me.butSave.BorderColor = System.Drawing.Color.Gray
        Me.butSave.BorderShape = PPControls.MetroButton.BorderShapeValues.Rounded
        Me.butSave.BorderSize = 2!
        Me.butSave.ClickBackColor = System.Drawing.Color.DarkGray
        Me.butSave.ClickBorderColor = System.Drawing.Color.Empty
        Me.butSave.ClickForeColor = System.Drawing.Color.Empty
        Me.butSave.DisabledBackColor = System.Drawing.Color.Empty
        Me.butSave.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butSave.DisabledForeColor = System.Drawing.Color.Empty
        Me.butSave.DisabledOpacity = 35.0!
        Me.butSave.FocusBackColor = System.Drawing.Color.Empty
        Me.butSave.FocusBorderColor = System.Drawing.Color.Empty
        Me.butSave.FocusForeColor = System.Drawing.Color.White
        Me.butSave.ForeColor = System.Drawing.Color.LightGray
        Me.butSave.HoverBackColor = System.Drawing.Color.Gray
        Me.butSave.HoverBorderColor = System.Drawing.Color.DarkGray
        Me.butSave.HoverForeColor = System.Drawing.Color.White
        Me.butSave.Icon = Nothing
        Me.butSave.IconScaling = 100
        Me.butSave.InvertIconColours = False
        Me.butSave.Location = New System.Drawing.Point(10, 0)
        Me.butSave.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.butSave.Name = "butSave"
        Me.butSave.Selected = False
        Me.butSave.Size = New System.Drawing.Size(75, 41)
        Me.butSave.TabIndex = 21
        Me.butSave.Text = "Save"
        '
        'butStatusReport
        '
        Me.butStatusReport.Alignment = PPControls.MetroButton.AlignmentValues.Left
        Me.butStatusReport.AlignmentOffsetX = 8
        Me.butStatusReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butStatusReport.BackColor = System.Drawing.Color.DimGray
        Me.butStatusReport.BaseColor = System.Drawing.Color.DimGray
        Me.butStatusReport.BorderColor = System.Drawing.Color.Gray
        Me.butStatusReport.BorderShape = PPControls.MetroButton.BorderShapeValues.Rounded
        Me.butStatusReport.BorderSize = 2!
        Me.butStatusReport.ClickBackColor = System.Drawing.Color.DarkGray
        Me.butStatusReport.ClickBorderColor = System.Drawing.Color.Empty
        Me.butStatusReport.ClickForeColor = System.Drawing.Color.Empty
        Me.butStatusReport.DisabledBackColor = System.Drawing.Color.Empty
        Me.butStatusReport.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butStatusReport.DisabledForeColor = System.Drawing.Color.Empty
        Me.butStatusReport.DisabledOpacity = 35.0!
        Me.butStatusReport.FocusBackColor = System.Drawing.Color.Empty
        Me.butStatusReport.FocusBorderColor = System.Drawing.Color.Empty
        Me.butStatusReport.FocusForeColor = System.Drawing.Color.White
        Me.butStatusReport.ForeColor = System.Drawing.Color.LightGray
        Me.butStatusReport.HoverBackColor = System.Drawing.Color.Gray
        Me.butStatusReport.HoverBorderColor = System.Drawing.Color.DarkGray
        Me.butStatusReport.HoverForeColor = System.Drawing.Color.White
        Me.butStatusReport.Icon = My.Resources.Resources.report2
        Me.butStatusReport.IconScaling = 100
        Me.butStatusReport.InvertIconColours = False
        Me.butStatusReport.Location = New System.Drawing.Point(338, 7)
        Me.butStatusReport.Name = "butStatusReport"
        Me.butStatusReport.Selected = False
        Me.butStatusReport.Size = New System.Drawing.Size(163, 41)
        Me.butStatusReport.TabIndex = 19
        Me.butStatusReport.Text = "Status Report"
        Me.butStatusReport.Visible = False
        '
        'lblEdit
        '
        Me.lblEdit.AutoSize = True
        Me.lblEdit.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEdit.ForeColor = System.Drawing.Color.Silver
        Me.lblEdit.Location = New System.Drawing.Point(3, 17)
        Me.lblEdit.Name = "lblEdit"
        Me.lblEdit.Size = New System.Drawing.Size(17, 18)
        Me.lblEdit.TabIndex = 47
        Me.lblEdit.Text = "..."
        '
        'panTop
        '
        Me.panTop.BackColor = System.Drawing.Color.DimGray
        Me.panTop.Controls.Add(Me.panHeader)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.ForeColor = System.Drawing.Color.White
        Me.panTop.Location = New System.Drawing.Point(0, 0)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(934, 48)
        Me.panTop.TabIndex = 74
        '
        'panHeader
        '
        Me.panHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panHeader.Controls.Add(Me.Label2)
        Me.panHeader.Controls.Add(Me.lblJob)
        Me.panHeader.Controls.Add(Me.Label1)
        Me.panHeader.Controls.Add(Me.lblCustomer)
        Me.panHeader.Controls.Add(Me.Label4)
        Me.panHeader.Controls.Add(Me.lblVehicle)
        Me.panHeader.Location = New System.Drawing.Point(101, 12)
        Me.panHeader.Name = "panHeader"
        Me.panHeader.Size = New System.Drawing.Size(821, 22)
        Me.panHeader.TabIndex = 51
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Open Sans", 10.0!)
        Me.Label2.ForeColor = System.Drawing.Color.DarkGray
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 19)
        Me.Label2.TabIndex = 54
        Me.Label2.Text = "Job"
        '
        'lblJob
        '
        Me.lblJob.AutoSize = True
        Me.lblJob.BackColor = System.Drawing.Color.Transparent
        Me.lblJob.Font = New System.Drawing.Font("Open Sans Semibold", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblJob.ForeColor = System.Drawing.Color.White
        Me.lblJob.Location = New System.Drawing.Point(30, 0)
        Me.lblJob.Margin = New System.Windows.Forms.Padding(0, 0, 30, 0)
        Me.lblJob.Name = "lblJob"
        Me.lblJob.Size = New System.Drawing.Size(21, 19)
        Me.lblJob.TabIndex = 53
        Me.lblJob.Text = "..."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Open Sans", 10.0!)
        Me.Label1.ForeColor = System.Drawing.Color.DarkGray
        Me.Label1.Location = New System.Drawing.Point(81, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 19)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Customer"
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomer.Font = New System.Drawing.Font("Open Sans Semibold", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblCustomer.ForeColor = System.Drawing.Color.White
        Me.lblCustomer.Location = New System.Drawing.Point(155, 0)
        Me.lblCustomer.Margin = New System.Windows.Forms.Padding(0, 0, 30, 0)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(21, 19)
        Me.lblCustomer.TabIndex = 51
        Me.lblCustomer.Text = "..."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Open Sans", 10.0!)
        Me.Label4.ForeColor = System.Drawing.Color.DarkGray
        Me.Label4.Location = New System.Drawing.Point(206, 0)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 19)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "Vehicle"
        '
        'lblVehicle
        '
        Me.lblVehicle.AutoSize = True
        Me.lblVehicle.BackColor = System.Drawing.Color.Transparent
        Me.lblVehicle.Font = New System.Drawing.Font("Open Sans Semibold", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblVehicle.ForeColor = System.Drawing.Color.White
        Me.lblVehicle.Location = New System.Drawing.Point(263, 0)
        Me.lblVehicle.Margin = New System.Windows.Forms.Padding(0, 0, 30, 0)
        Me.lblVehicle.Name = "lblVehicle"
        Me.lblVehicle.Size = New System.Drawing.Size(21, 19)
        Me.lblVehicle.TabIndex = 55
        Me.lblVehicle.Text = "..."
        '
        'fJob
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(934, 687)
        Me.Controls.Add(Me.panForm)
        Me.Controls.Add(Me.panBottom)
        Me.Controls.Add(Me.panLeft)
        Me.Controls.Add(Me.panTop)
        Me.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(950, 670)
        Me.Name = "fJob"
        Me.Text = "Job 00000"
        Me.panLeft.ResumeLayout(False)
        Me.panTabs.ResumeLayout(False)
        Me.panBottom.ResumeLayout(False)
        Me.panBottom.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.panTop.ResumeLayout(False)
        Me.panHeader.ResumeLayout(False)
        Me.panHeader.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panLeft As Panel
    Friend WithEvents butTabDetails As PPControls.MetroButton
    Friend WithEvents butTabPhotos As PPControls.MetroButton
    Friend WithEvents butTabNotes As PPControls.MetroButton
    Friend WithEvents panForm As Panel
    Friend WithEvents panBottom As Panel
    Friend WithEvents butOk As PPControls.MetroButton
    Friend WithEvents butSave As PPControls.MetroButton
    Friend WithEvents butCancel As PPControls.MetroButton
    Friend WithEvents butStatusReport As PPControls.MetroButton
    Friend WithEvents lblEdit As Label
    Friend WithEvents butTabFiles As PPControls.MetroButton
    Friend WithEvents panTop As Panel
    Friend WithEvents panHeader As FlowLayoutPanel
    Friend WithEvents Label2 As Label
    Friend WithEvents lblJob As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lblCustomer As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents lblVehicle As Label
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents panTabs As FlowLayoutPanel
    Friend WithEvents butTabForms As PPControls.MetroButton
End Class
