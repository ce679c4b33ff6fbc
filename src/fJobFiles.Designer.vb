<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fJobFiles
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.grdTemplates = New System.Windows.Forms.DataGridView()
        Me.splitFiles = New System.Windows.Forms.SplitContainer()
        Me.panJobFilesButtons = New System.Windows.Forms.Panel()
        Me.butFileRefresh = New PPControls.MetroButton()
        Me.butFileRename = New PPControls.MetroButton()
        Me.butFileOpenFolder = New PPControls.MetroButton()
        Me.butFileEdit = New PPControls.MetroButton()
        Me.butFileDelete = New PPControls.MetroButton()
        Me.butFileAdd = New PPControls.MetroButton()
        Me.grdFiles = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.butManageTemplates = New PPControls.MetroButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrRefreshInfo = New System.Windows.Forms.Timer(Me.components)
        CType(Me.grdTemplates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitFiles.Panel1.SuspendLayout()
        Me.splitFiles.Panel2.SuspendLayout()
        Me.splitFiles.SuspendLayout()
        Me.panJobFilesButtons.SuspendLayout()
        CType(Me.grdFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'grdTemplates
        '
        Me.grdTemplates.AllowDrop = True
        Me.grdTemplates.AllowUserToAddRows = False
        Me.grdTemplates.AllowUserToDeleteRows = False
        Me.grdTemplates.AllowUserToOrderColumns = True
        Me.grdTemplates.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdTemplates.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdTemplates.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdTemplates.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdTemplates.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdTemplates.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(115, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(115, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdTemplates.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdTemplates.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTemplates.ColumnHeadersVisible = False
        Me.grdTemplates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdTemplates.GridColor = System.Drawing.Color.Gainsboro
        Me.grdTemplates.Location = New System.Drawing.Point(0, 54)
        Me.grdTemplates.MultiSelect = False
        Me.grdTemplates.Name = "grdTemplates"
        Me.grdTemplates.ReadOnly = True
        Me.grdTemplates.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(227, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdTemplates.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdTemplates.RowTemplate.Height = 35
        Me.grdTemplates.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTemplates.Size = New System.Drawing.Size(797, 152)
        Me.grdTemplates.StandardTab = True
        Me.grdTemplates.TabIndex = 2
        '
        'splitFiles
        '
        Me.splitFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitFiles.Location = New System.Drawing.Point(5, 5)
        Me.splitFiles.Name = "splitFiles"
        Me.splitFiles.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitFiles.Panel1
        '
        Me.splitFiles.Panel1.Controls.Add(Me.panJobFilesButtons)
        Me.splitFiles.Panel1.Controls.Add(Me.grdFiles)
        Me.splitFiles.Panel1.Controls.Add(Me.Label1)
        '
        'splitFiles.Panel2
        '
        Me.splitFiles.Panel2.Controls.Add(Me.butManageTemplates)
        Me.splitFiles.Panel2.Controls.Add(Me.grdTemplates)
        Me.splitFiles.Panel2.Controls.Add(Me.Label2)
        Me.splitFiles.Size = New System.Drawing.Size(797, 606)
        Me.splitFiles.SplitterDistance = 396
        Me.splitFiles.TabIndex = 54
        '
        'panJobFilesButtons
        '
        Me.panJobFilesButtons.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panJobFilesButtons.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.panJobFilesButtons.Controls.Add(Me.butFileRefresh)
        Me.panJobFilesButtons.Controls.Add(Me.butFileRename)
        Me.panJobFilesButtons.Controls.Add(Me.butFileOpenFolder)
        Me.panJobFilesButtons.Controls.Add(Me.butFileEdit)
        Me.panJobFilesButtons.Controls.Add(Me.butFileDelete)
        Me.panJobFilesButtons.Controls.Add(Me.butFileAdd)
        Me.panJobFilesButtons.Location = New System.Drawing.Point(512, 0)
        Me.panJobFilesButtons.Name = "panJobFilesButtons"
        Me.panJobFilesButtons.Size = New System.Drawing.Size(284, 54)
        Me.panJobFilesButtons.TabIndex = 8
        '
        'butFileRefresh
        '
        Me.butFileRefresh.Alignment = PPControls.MetroButton.AlignmentValues.Center
        Me.butFileRefresh.AlignmentOffsetX = 8
        Me.butFileRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butFileRefresh.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.butFileRefresh.BaseColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.butFileRefresh.BorderColor = System.Drawing.Color.Empty
        Me.butFileRefresh.BorderShape = PPControls.MetroButton.BorderShapeValues.Rectange
        Me.butFileRefresh.BorderSize = 2.0!
        Me.butFileRefresh.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.butFileRefresh.ClickBorderColor = System.Drawing.Color.Empty
        Me.butFileRefresh.ClickForeColor = System.Drawing.Color.Empty
        Me.butFileRefresh.DisabledBackColor = System.Drawing.Color.Empty
        Me.butFileRefresh.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butFileRefresh.DisabledForeColor = System.Drawing.Color.Empty
        Me.butFileRefresh.DisabledOpacity = 35.0!
        Me.butFileRefresh.FocusBackColor = System.Drawing.Color.Empty
        Me.butFileRefresh.FocusBorderColor = System.Drawing.Color.Empty
        Me.butFileRefresh.FocusForeColor = System.Drawing.Color.Empty
        Me.butFileRefresh.HoverBackColor = System.Drawing.Color.Empty
        Me.butFileRefresh.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.butFileRefresh.HoverForeColor = System.Drawing.Color.Empty
        Me.butFileRefresh.Icon = My.Resources.Resources.refresh1
        Me.butFileRefresh.InvertIconColours = False
        Me.butFileRefresh.Location = New System.Drawing.Point(196, 9)
        Me.butFileRefresh.Name = "butFileRefresh"
        Me.butFileRefresh.Selected = False
        Me.butFileRefresh.Size = New System.Drawing.Size(36, 36)
        Me.butFileRefresh.TabIndex = 5
        Me.butFileRefresh.Text = Nothing
        '
        'butFileRename
        '
        Me.butFileRename.Alignment = PPControls.MetroButton.AlignmentValues.Center
        Me.butFileRename.AlignmentOffsetX = 8
        Me.butFileRename.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butFileRename.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.butFileRename.BaseColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.butFileRename.BorderColor = System.Drawing.Color.Empty
        Me.butFileRename.BorderShape = PPControls.MetroButton.BorderShapeValues.Rectange
        Me.butFileRename.BorderSize = 2.0!
        Me.butFileRename.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.butFileRename.ClickBorderColor = System.Drawing.Color.Empty
        Me.butFileRename.ClickForeColor = System.Drawing.Color.Empty
        Me.butFileRename.DisabledBackColor = System.Drawing.Color.Empty
        Me.butFileRename.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butFileRename.DisabledForeColor = System.Drawing.Color.Empty
        Me.butFileRename.DisabledOpacity = 35.0!
        Me.butFileRename.FocusBackColor = System.Drawing.Color.Empty
        Me.butFileRename.FocusBorderColor = System.Drawing.Color.Empty
        Me.butFileRename.FocusForeColor = System.Drawing.Color.Empty
        Me.butFileRename.HoverBackColor = System.Drawing.Color.Empty
        Me.butFileRename.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.butFileRename.HoverForeColor = System.Drawing.Color.Empty
        Me.butFileRename.Icon = My.Resources.Resources.rename
        Me.butFileRename.InvertIconColours = False
        Me.butFileRename.Location = New System.Drawing.Point(88, 9)
        Me.butFileRename.Name = "butFileRename"
        Me.butFileRename.Selected = False
        Me.butFileRename.Size = New System.Drawing.Size(36, 36)
        Me.butFileRename.TabIndex = 3
        Me.butFileRename.Text = Nothing
        '
        'butFileOpenFolder
        '
        Me.butFileOpenFolder.Alignment = PPControls.MetroButton.AlignmentValues.Center
        Me.butFileOpenFolder.AlignmentOffsetX = 8
        Me.butFileOpenFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butFileOpenFolder.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.butFileOpenFolder.BaseColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.butFileOpenFolder.BorderColor = System.Drawing.Color.Empty
        Me.butFileOpenFolder.BorderShape = PPControls.MetroButton.BorderShapeValues.Rectange
        Me.butFileOpenFolder.BorderSize = 2.0!
        Me.butFileOpenFolder.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.butFileOpenFolder.ClickBorderColor = System.Drawing.Color.Empty
        Me.butFileOpenFolder.ClickForeColor = System.Drawing.Color.Empty
        Me.butFileOpenFolder.DisabledBackColor = System.Drawing.Color.Empty
        Me.butFileOpenFolder.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butFileOpenFolder.DisabledForeColor = System.Drawing.Color.Empty
        Me.butFileOpenFolder.DisabledOpacity = 35.0!
        Me.butFileOpenFolder.FocusBackColor = System.Drawing.Color.Empty
        Me.butFileOpenFolder.FocusBorderColor = System.Drawing.Color.Empty
        Me.butFileOpenFolder.FocusForeColor = System.Drawing.Color.Empty
        Me.butFileOpenFolder.HoverBackColor = System.Drawing.Color.Empty
        Me.butFileOpenFolder.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.butFileOpenFolder.HoverForeColor = System.Drawing.Color.Empty
        Me.butFileOpenFolder.Icon = My.Resources.Resources.folder1
        Me.butFileOpenFolder.InvertIconColours = False
        Me.butFileOpenFolder.Location = New System.Drawing.Point(236, 9)
        Me.butFileOpenFolder.Name = "butFileOpenFolder"
        Me.butFileOpenFolder.Selected = False
        Me.butFileOpenFolder.Size = New System.Drawing.Size(36, 36)
        Me.butFileOpenFolder.TabIndex = 6
        Me.butFileOpenFolder.Text = Nothing
        '
        'butFileEdit
        '
        Me.butFileEdit.Alignment = PPControls.MetroButton.AlignmentValues.Center
        Me.butFileEdit.AlignmentOffsetX = 8
        Me.butFileEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butFileEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.butFileEdit.BaseColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.butFileEdit.BorderColor = System.Drawing.Color.Empty
        Me.butFileEdit.BorderShape = PPControls.MetroButton.BorderShapeValues.Rectange
        Me.butFileEdit.BorderSize = 2.0!
        Me.butFileEdit.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.butFileEdit.ClickBorderColor = System.Drawing.Color.Empty
        Me.butFileEdit.ClickForeColor = System.Drawing.Color.Empty
        Me.butFileEdit.DisabledBackColor = System.Drawing.Color.Empty
        Me.butFileEdit.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butFileEdit.DisabledForeColor = System.Drawing.Color.Empty
        Me.butFileEdit.DisabledOpacity = 35.0!
        Me.butFileEdit.Enabled = False
        Me.butFileEdit.FocusBackColor = System.Drawing.Color.Empty
        Me.butFileEdit.FocusBorderColor = System.Drawing.Color.Empty
        Me.butFileEdit.FocusForeColor = System.Drawing.Color.Empty
        Me.butFileEdit.HoverBackColor = System.Drawing.Color.Empty
        Me.butFileEdit.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.butFileEdit.HoverForeColor = System.Drawing.Color.Empty
        Me.butFileEdit.Icon = My.Resources.Resources.edit2
        Me.butFileEdit.InvertIconColours = False
        Me.butFileEdit.Location = New System.Drawing.Point(46, 9)
        Me.butFileEdit.Name = "butFileEdit"
        Me.butFileEdit.Selected = False
        Me.butFileEdit.Size = New System.Drawing.Size(38, 38)
        Me.butFileEdit.TabIndex = 2
        Me.butFileEdit.Text = Nothing
        '
        'butFileDelete
        '
        Me.butFileDelete.Alignment = PPControls.MetroButton.AlignmentValues.Center
        Me.butFileDelete.AlignmentOffsetX = 8
        Me.butFileDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butFileDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.butFileDelete.BaseColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.butFileDelete.BorderColor = System.Drawing.Color.Empty
        Me.butFileDelete.BorderShape = PPControls.MetroButton.BorderShapeValues.Rectange
        Me.butFileDelete.BorderSize = 2.0!
        Me.butFileDelete.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.butFileDelete.ClickBorderColor = System.Drawing.Color.Empty
        Me.butFileDelete.ClickForeColor = System.Drawing.Color.Empty
        Me.butFileDelete.DisabledBackColor = System.Drawing.Color.Empty
        Me.butFileDelete.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butFileDelete.DisabledForeColor = System.Drawing.Color.Empty
        Me.butFileDelete.DisabledOpacity = 35.0!
        Me.butFileDelete.Enabled = False
        Me.butFileDelete.FocusBackColor = System.Drawing.Color.Empty
        Me.butFileDelete.FocusBorderColor = System.Drawing.Color.Empty
        Me.butFileDelete.FocusForeColor = System.Drawing.Color.Empty
        Me.butFileDelete.HoverBackColor = System.Drawing.Color.Empty
        Me.butFileDelete.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.butFileDelete.HoverForeColor = System.Drawing.Color.Empty
        Me.butFileDelete.Icon = My.Resources.Resources.delete2
        Me.butFileDelete.InvertIconColours = False
        Me.butFileDelete.Location = New System.Drawing.Point(128, 9)
        Me.butFileDelete.Name = "butFileDelete"
        Me.butFileDelete.Selected = False
        Me.butFileDelete.Size = New System.Drawing.Size(36, 36)
        Me.butFileDelete.TabIndex = 4
        Me.butFileDelete.Text = Nothing
        Me.butFileDelete.Visible = False
        '
        'butFileAdd
        '
        Me.butFileAdd.Alignment = PPControls.MetroButton.AlignmentValues.Center
        Me.butFileAdd.AlignmentOffsetX = 8
        Me.butFileAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butFileAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.butFileAdd.BaseColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.butFileAdd.BorderColor = System.Drawing.Color.Empty
        Me.butFileAdd.BorderShape = PPControls.MetroButton.BorderShapeValues.Rectange
        Me.butFileAdd.BorderSize = 2.0!
        Me.butFileAdd.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.butFileAdd.ClickBorderColor = System.Drawing.Color.Empty
        Me.butFileAdd.ClickForeColor = System.Drawing.Color.Empty
        Me.butFileAdd.DisabledBackColor = System.Drawing.Color.Empty
        Me.butFileAdd.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butFileAdd.DisabledForeColor = System.Drawing.Color.Empty
        Me.butFileAdd.DisabledOpacity = 35.0!
        Me.butFileAdd.FocusBackColor = System.Drawing.Color.Empty
        Me.butFileAdd.FocusBorderColor = System.Drawing.Color.Empty
        Me.butFileAdd.FocusForeColor = System.Drawing.Color.Empty
        Me.butFileAdd.HoverBackColor = System.Drawing.Color.Empty
        Me.butFileAdd.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.butFileAdd.HoverForeColor = System.Drawing.Color.Empty
        Me.butFileAdd.Icon = My.Resources.Resources.add2
        Me.butFileAdd.InvertIconColours = False
        Me.butFileAdd.Location = New System.Drawing.Point(6, 9)
        Me.butFileAdd.Name = "butFileAdd"
        Me.butFileAdd.Selected = False
        Me.butFileAdd.Size = New System.Drawing.Size(36, 36)
        Me.butFileAdd.TabIndex = 1
        Me.butFileAdd.Text = Nothing
        Me.butFileAdd.Visible = False
        '
        'grdFiles
        '
        Me.grdFiles.AllowDrop = True
        Me.grdFiles.AllowUserToAddRows = False
        Me.grdFiles.AllowUserToDeleteRows = False
        Me.grdFiles.AllowUserToOrderColumns = True
        Me.grdFiles.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdFiles.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdFiles.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdFiles.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdFiles.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdFiles.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdFiles.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdFiles.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdFiles.ColumnHeadersHeight = 35
        Me.grdFiles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdFiles.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdFiles.EnableHeadersVisualStyles = False
        Me.grdFiles.GridColor = System.Drawing.Color.Gainsboro
        Me.grdFiles.Location = New System.Drawing.Point(0, 54)
        Me.grdFiles.Name = "grdFiles"
        Me.grdFiles.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(211, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFiles.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdFiles.RowTemplate.Height = 35
        Me.grdFiles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFiles.Size = New System.Drawing.Size(797, 342)
        Me.grdFiles.StandardTab = True
        Me.grdFiles.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Open Sans", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(797, 54)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Job Files"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butManageTemplates
        '
        Me.butManageTemplates.Alignment = PPControls.MetroButton.AlignmentValues.Center
        Me.butManageTemplates.AlignmentOffsetX = 8
        Me.butManageTemplates.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butManageTemplates.BackColor = System.Drawing.Color.SlateGray
        Me.butManageTemplates.BaseColor = System.Drawing.Color.SlateGray
        Me.butManageTemplates.BorderColor = System.Drawing.Color.Empty
        Me.butManageTemplates.BorderShape = PPControls.MetroButton.BorderShapeValues.Rectange
        Me.butManageTemplates.BorderSize = 2.0!
        Me.butManageTemplates.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.butManageTemplates.ClickBorderColor = System.Drawing.Color.Empty
        Me.butManageTemplates.ClickForeColor = System.Drawing.Color.Empty
        Me.butManageTemplates.DisabledBackColor = System.Drawing.Color.Empty
        Me.butManageTemplates.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butManageTemplates.DisabledForeColor = System.Drawing.Color.Empty
        Me.butManageTemplates.DisabledOpacity = 35.0!
        Me.butManageTemplates.FocusBackColor = System.Drawing.Color.Empty
        Me.butManageTemplates.FocusBorderColor = System.Drawing.Color.Empty
        Me.butManageTemplates.FocusForeColor = System.Drawing.Color.Empty
        Me.butManageTemplates.HoverBackColor = System.Drawing.Color.Empty
        Me.butManageTemplates.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.butManageTemplates.HoverForeColor = System.Drawing.Color.Empty
        Me.butManageTemplates.Icon = My.Resources.Resources.details
        Me.butManageTemplates.InvertIconColours = False
        Me.butManageTemplates.Location = New System.Drawing.Point(746, 8)
        Me.butManageTemplates.Name = "butManageTemplates"
        Me.butManageTemplates.Selected = False
        Me.butManageTemplates.Size = New System.Drawing.Size(38, 38)
        Me.butManageTemplates.TabIndex = 1
        Me.butManageTemplates.Text = Nothing
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.SlateGray
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Open Sans", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(797, 54)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Frequent Files"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolTip
        '
        Me.ToolTip.IsBalloon = True
        Me.ToolTip.StripAmpersands = True
        '
        'tmrRefreshInfo
        '
        Me.tmrRefreshInfo.Interval = 2000
        '
        'fJobFiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(807, 616)
        Me.Controls.Add(Me.splitFiles)
        Me.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fJobFiles"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Job Photos"
        CType(Me.grdTemplates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitFiles.Panel1.ResumeLayout(False)
        Me.splitFiles.Panel2.ResumeLayout(False)
        Me.splitFiles.ResumeLayout(False)
        Me.panJobFilesButtons.ResumeLayout(False)
        CType(Me.grdFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents butFileAdd As PPControls.MetroButton
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents butFileDelete As PPControls.MetroButton
    Friend WithEvents grdTemplates As System.Windows.Forms.DataGridView
    Friend WithEvents splitFiles As System.Windows.Forms.SplitContainer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grdFiles As System.Windows.Forms.DataGridView
    Friend WithEvents butManageTemplates As PPControls.MetroButton
    Friend WithEvents butFileEdit As PPControls.MetroButton
    Friend WithEvents butFileOpenFolder As PPControls.MetroButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents butFileRename As PPControls.MetroButton
    Friend WithEvents tmrRefreshInfo As Timer
    Friend WithEvents butFileRefresh As PPControls.MetroButton
    Friend WithEvents panJobFilesButtons As Panel
End Class
