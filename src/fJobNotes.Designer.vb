<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fJobNotes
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
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grdTaskNotes = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grdJobNotes = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grdJobComms = New System.Windows.Forms.DataGridView()
        Me.splitTop = New System.Windows.Forms.SplitContainer()
        Me.panJobNotes = New System.Windows.Forms.Panel()
        Me.txtJobNote = New System.Windows.Forms.TextBox()
        Me.lstNoteDateTime = New System.Windows.Forms.DateTimePicker()
        Me.chkCustomerVisibleNote = New System.Windows.Forms.CheckBox()
        Me.butNoteDeleteCancel = New PPControls.MetroButton()
        Me.butNoteEditSave = New PPControls.MetroButton()
        Me.butNoteAdd = New PPControls.MetroButton()
        Me.panTaskNotes = New System.Windows.Forms.Panel()
        Me.txtTaskNote = New System.Windows.Forms.TextBox()
        Me.butTaskDeleteCancel = New PPControls.MetroButton()
        Me.butTaskEditSave = New PPControls.MetroButton()
        Me.panJobComms = New System.Windows.Forms.Panel()
        Me.txtCommNote = New System.Windows.Forms.TextBox()
        Me.lstCommDateTime = New System.Windows.Forms.DateTimePicker()
        Me.splitMain = New System.Windows.Forms.SplitContainer()
        Me.butCommSMS = New PPControls.MetroButton()
        Me.butCommDeleteCancel = New PPControls.MetroButton()
        Me.butCommEditSave = New PPControls.MetroButton()
        Me.butCommAdd = New PPControls.MetroButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.grdTaskNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdJobNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdJobComms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitTop.Panel1.SuspendLayout()
        Me.splitTop.Panel2.SuspendLayout()
        Me.splitTop.SuspendLayout()
        Me.panJobNotes.SuspendLayout()
        Me.panTaskNotes.SuspendLayout()
        Me.panJobComms.SuspendLayout()
        CType(Me.splitMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitMain.Panel1.SuspendLayout()
        Me.splitMain.Panel2.SuspendLayout()
        Me.splitMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdTaskNotes
        '
        Me.grdTaskNotes.AllowUserToAddRows = False
        Me.grdTaskNotes.AllowUserToDeleteRows = False
        Me.grdTaskNotes.AllowUserToOrderColumns = True
        Me.grdTaskNotes.AllowUserToResizeRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdTaskNotes.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grdTaskNotes.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.grdTaskNotes.BackgroundColor = System.Drawing.Color.White
        Me.grdTaskNotes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdTaskNotes.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdTaskNotes.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdTaskNotes.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(118, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(118, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdTaskNotes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.grdTaskNotes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdTaskNotes.DefaultCellStyle = DataGridViewCellStyle11
        Me.grdTaskNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdTaskNotes.EnableHeadersVisualStyles = False
        Me.grdTaskNotes.GridColor = System.Drawing.Color.Gainsboro
        Me.grdTaskNotes.Location = New System.Drawing.Point(0, 54)
        Me.grdTaskNotes.Name = "grdTaskNotes"
        Me.grdTaskNotes.ReadOnly = True
        Me.grdTaskNotes.RowHeadersVisible = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdTaskNotes.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.grdTaskNotes.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.grdTaskNotes.RowTemplate.Height = 26
        Me.grdTaskNotes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTaskNotes.Size = New System.Drawing.Size(442, 232)
        Me.grdTaskNotes.StandardTab = True
        Me.grdTaskNotes.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Open Sans", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(442, 54)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Task Notes"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Open Sans", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(453, 54)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Job Notes"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdJobNotes
        '
        Me.grdJobNotes.AllowUserToAddRows = False
        Me.grdJobNotes.AllowUserToDeleteRows = False
        Me.grdJobNotes.AllowUserToOrderColumns = True
        Me.grdJobNotes.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdJobNotes.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdJobNotes.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.grdJobNotes.BackgroundColor = System.Drawing.Color.White
        Me.grdJobNotes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdJobNotes.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdJobNotes.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdJobNotes.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(188, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(188, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdJobNotes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdJobNotes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdJobNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdJobNotes.EnableHeadersVisualStyles = False
        Me.grdJobNotes.GridColor = System.Drawing.Color.Gainsboro
        Me.grdJobNotes.Location = New System.Drawing.Point(0, 54)
        Me.grdJobNotes.Name = "grdJobNotes"
        Me.grdJobNotes.ReadOnly = True
        Me.grdJobNotes.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(250, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdJobNotes.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdJobNotes.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.grdJobNotes.RowTemplate.Height = 26
        Me.grdJobNotes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdJobNotes.Size = New System.Drawing.Size(453, 232)
        Me.grdJobNotes.StandardTab = True
        Me.grdJobNotes.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.DarkOrchid
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Open Sans", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.Label3.Size = New System.Drawing.Size(899, 54)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Communications"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdJobComms
        '
        Me.grdJobComms.AllowUserToAddRows = False
        Me.grdJobComms.AllowUserToDeleteRows = False
        Me.grdJobComms.AllowUserToOrderColumns = True
        Me.grdJobComms.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdJobComms.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdJobComms.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.grdJobComms.BackgroundColor = System.Drawing.Color.White
        Me.grdJobComms.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdJobComms.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdJobComms.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.grdJobComms.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(163, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(163, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdJobComms.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdJobComms.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdJobComms.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdJobComms.EnableHeadersVisualStyles = False
        Me.grdJobComms.GridColor = System.Drawing.Color.Gainsboro
        Me.grdJobComms.Location = New System.Drawing.Point(0, 54)
        Me.grdJobComms.Name = "grdJobComms"
        Me.grdJobComms.ReadOnly = True
        Me.grdJobComms.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(242, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdJobComms.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdJobComms.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.grdJobComms.RowTemplate.Height = 26
        Me.grdJobComms.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdJobComms.Size = New System.Drawing.Size(899, 287)
        Me.grdJobComms.StandardTab = True
        Me.grdJobComms.TabIndex = 0
        '
        'splitTop
        '
        Me.splitTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitTop.Location = New System.Drawing.Point(0, 0)
        Me.splitTop.Name = "splitTop"
        '
        'splitTop.Panel1
        '
        Me.splitTop.Panel1.Controls.Add(Me.panJobNotes)
        Me.splitTop.Panel1.Controls.Add(Me.butNoteDeleteCancel)
        Me.splitTop.Panel1.Controls.Add(Me.butNoteEditSave)
        Me.splitTop.Panel1.Controls.Add(Me.butNoteAdd)
        Me.splitTop.Panel1.Controls.Add(Me.grdJobNotes)
        Me.splitTop.Panel1.Controls.Add(Me.Label2)
        '
        'splitTop.Panel2
        '
        Me.splitTop.Panel2.Controls.Add(Me.panTaskNotes)
        Me.splitTop.Panel2.Controls.Add(Me.butTaskDeleteCancel)
        Me.splitTop.Panel2.Controls.Add(Me.butTaskEditSave)
        Me.splitTop.Panel2.Controls.Add(Me.grdTaskNotes)
        Me.splitTop.Panel2.Controls.Add(Me.Label1)
        Me.splitTop.Size = New System.Drawing.Size(899, 286)
        Me.splitTop.SplitterDistance = 453
        Me.splitTop.TabIndex = 40
        '
        'panJobNotes
        '
        Me.panJobNotes.Controls.Add(Me.txtJobNote)
        Me.panJobNotes.Controls.Add(Me.lstNoteDateTime)
        Me.panJobNotes.Controls.Add(Me.chkCustomerVisibleNote)
        Me.panJobNotes.Location = New System.Drawing.Point(5, 57)
        Me.panJobNotes.Name = "panJobNotes"
        Me.panJobNotes.Size = New System.Drawing.Size(239, 128)
        Me.panJobNotes.TabIndex = 41
        Me.panJobNotes.Visible = False
        '
        'txtJobNote
        '
        Me.txtJobNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJobNote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtJobNote.Location = New System.Drawing.Point(0, 29)
        Me.txtJobNote.Multiline = True
        Me.txtJobNote.Name = "txtJobNote"
        Me.txtJobNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtJobNote.Size = New System.Drawing.Size(239, 67)
        Me.txtJobNote.TabIndex = 1
        Me.txtJobNote.Tag = "Details"
        '
        'lstNoteDateTime
        '
        Me.lstNoteDateTime.CustomFormat = "dd-MMM-yyyy, h:mm:ss tt"
        Me.lstNoteDateTime.Dock = System.Windows.Forms.DockStyle.Top
        Me.lstNoteDateTime.Font = New System.Drawing.Font("Open Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstNoteDateTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.lstNoteDateTime.Location = New System.Drawing.Point(0, 0)
        Me.lstNoteDateTime.Name = "lstNoteDateTime"
        Me.lstNoteDateTime.Size = New System.Drawing.Size(239, 29)
        Me.lstNoteDateTime.TabIndex = 0
        Me.lstNoteDateTime.Tag = ""
        '
        'chkCustomerVisibleNote
        '
        Me.chkCustomerVisibleNote.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.chkCustomerVisibleNote.Location = New System.Drawing.Point(0, 96)
        Me.chkCustomerVisibleNote.Name = "chkCustomerVisibleNote"
        Me.chkCustomerVisibleNote.Padding = New System.Windows.Forms.Padding(5)
        Me.chkCustomerVisibleNote.Size = New System.Drawing.Size(239, 32)
        Me.chkCustomerVisibleNote.TabIndex = 2
        Me.chkCustomerVisibleNote.Tag = "ForCustomer"
        Me.chkCustomerVisibleNote.Text = "Visible to customer"
        Me.chkCustomerVisibleNote.UseVisualStyleBackColor = True
        '
        'butNoteDeleteCancel
        '
        Me.butNoteDeleteCancel.Alignment = PPControls.MetroButton.AlignmentValues.Far
        Me.butNoteDeleteCancel.AlignmentOffsetX = 8
        Me.butNoteDeleteCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butNoteDeleteCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.butNoteDeleteCancel.BaseColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.butNoteDeleteCancel.BorderColor = System.Drawing.Color.Empty
        Me.butNoteDeleteCancel.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butNoteDeleteCancel.BorderSize = 2.0!
        Me.butNoteDeleteCancel.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.butNoteDeleteCancel.ClickBorderColor = System.Drawing.Color.Empty
        Me.butNoteDeleteCancel.ClickForeColor = System.Drawing.Color.Empty
        Me.butNoteDeleteCancel.DisabledBackColor = System.Drawing.Color.Empty
        Me.butNoteDeleteCancel.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butNoteDeleteCancel.DisabledForeColor = System.Drawing.Color.Empty
        Me.butNoteDeleteCancel.DisabledOpacity = 35.0!
        Me.butNoteDeleteCancel.Enabled = False
        Me.butNoteDeleteCancel.FocusBackColor = System.Drawing.Color.Empty
        Me.butNoteDeleteCancel.FocusBorderColor = System.Drawing.Color.Empty
        Me.butNoteDeleteCancel.FocusForeColor = System.Drawing.Color.Empty
        Me.butNoteDeleteCancel.HoverBackColor = System.Drawing.Color.Empty
        Me.butNoteDeleteCancel.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.butNoteDeleteCancel.HoverForeColor = System.Drawing.Color.Empty
        Me.butNoteDeleteCancel.Icon = My.Resources.Resources.delete2
        Me.butNoteDeleteCancel.IconScaling = 100
        Me.butNoteDeleteCancel.InvertIconColours = False
        Me.butNoteDeleteCancel.Location = New System.Drawing.Point(404, 8)
        Me.butNoteDeleteCancel.Name = "butNoteDeleteCancel"
        Me.butNoteDeleteCancel.Selected = False
        Me.butNoteDeleteCancel.Size = New System.Drawing.Size(38, 38)
        Me.butNoteDeleteCancel.TabIndex = 4
        Me.butNoteDeleteCancel.Text = Nothing
        '
        'butNoteEditSave
        '
        Me.butNoteEditSave.Alignment = PPControls.MetroButton.AlignmentValues.Far
        Me.butNoteEditSave.AlignmentOffsetX = 8
        Me.butNoteEditSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butNoteEditSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.butNoteEditSave.BaseColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.butNoteEditSave.BorderColor = System.Drawing.Color.Empty
        Me.butNoteEditSave.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butNoteEditSave.BorderSize = 2.0!
        Me.butNoteEditSave.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.butNoteEditSave.ClickBorderColor = System.Drawing.Color.Empty
        Me.butNoteEditSave.ClickForeColor = System.Drawing.Color.Empty
        Me.butNoteEditSave.DisabledBackColor = System.Drawing.Color.Empty
        Me.butNoteEditSave.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butNoteEditSave.DisabledForeColor = System.Drawing.Color.Empty
        Me.butNoteEditSave.DisabledOpacity = 35.0!
        Me.butNoteEditSave.Enabled = False
        Me.butNoteEditSave.FocusBackColor = System.Drawing.Color.Empty
        Me.butNoteEditSave.FocusBorderColor = System.Drawing.Color.Empty
        Me.butNoteEditSave.FocusForeColor = System.Drawing.Color.Empty
        Me.butNoteEditSave.HoverBackColor = System.Drawing.Color.Empty
        Me.butNoteEditSave.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.butNoteEditSave.HoverForeColor = System.Drawing.Color.Empty
        Me.butNoteEditSave.Icon = My.Resources.Resources.edit2
        Me.butNoteEditSave.IconScaling = 100
        Me.butNoteEditSave.InvertIconColours = False
        Me.butNoteEditSave.Location = New System.Drawing.Point(360, 8)
        Me.butNoteEditSave.Name = "butNoteEditSave"
        Me.butNoteEditSave.Selected = False
        Me.butNoteEditSave.Size = New System.Drawing.Size(38, 38)
        Me.butNoteEditSave.TabIndex = 3
        Me.butNoteEditSave.Text = Nothing
        '
        'butNoteAdd
        '
        Me.butNoteAdd.Alignment = PPControls.MetroButton.AlignmentValues.Far
        Me.butNoteAdd.AlignmentOffsetX = 8
        Me.butNoteAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butNoteAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.butNoteAdd.BaseColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.butNoteAdd.BorderColor = System.Drawing.Color.Empty
        Me.butNoteAdd.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butNoteAdd.BorderSize = 2.0!
        Me.butNoteAdd.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.butNoteAdd.ClickBorderColor = System.Drawing.Color.Empty
        Me.butNoteAdd.ClickForeColor = System.Drawing.Color.Empty
        Me.butNoteAdd.DisabledBackColor = System.Drawing.Color.Empty
        Me.butNoteAdd.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butNoteAdd.DisabledForeColor = System.Drawing.Color.Empty
        Me.butNoteAdd.DisabledOpacity = 35.0!
        Me.butNoteAdd.FocusBackColor = System.Drawing.Color.Empty
        Me.butNoteAdd.FocusBorderColor = System.Drawing.Color.Empty
        Me.butNoteAdd.FocusForeColor = System.Drawing.Color.Empty
        Me.butNoteAdd.HoverBackColor = System.Drawing.Color.Empty
        Me.butNoteAdd.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.butNoteAdd.HoverForeColor = System.Drawing.Color.Empty
        Me.butNoteAdd.Icon = My.Resources.Resources.add2
        Me.butNoteAdd.IconScaling = 100
        Me.butNoteAdd.InvertIconColours = False
        Me.butNoteAdd.Location = New System.Drawing.Point(316, 8)
        Me.butNoteAdd.Name = "butNoteAdd"
        Me.butNoteAdd.Selected = False
        Me.butNoteAdd.Size = New System.Drawing.Size(38, 38)
        Me.butNoteAdd.TabIndex = 2
        Me.butNoteAdd.Text = Nothing
        '
        'panTaskNotes
        '
        Me.panTaskNotes.Controls.Add(Me.txtTaskNote)
        Me.panTaskNotes.Location = New System.Drawing.Point(5, 57)
        Me.panTaskNotes.Name = "panTaskNotes"
        Me.panTaskNotes.Size = New System.Drawing.Size(239, 128)
        Me.panTaskNotes.TabIndex = 42
        Me.panTaskNotes.Visible = False
        '
        'txtTaskNote
        '
        Me.txtTaskNote.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTaskNote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTaskNote.Location = New System.Drawing.Point(0, 0)
        Me.txtTaskNote.Multiline = True
        Me.txtTaskNote.Name = "txtTaskNote"
        Me.txtTaskNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTaskNote.Size = New System.Drawing.Size(239, 128)
        Me.txtTaskNote.TabIndex = 0
        Me.txtTaskNote.Tag = "Notes"
        '
        'butTaskDeleteCancel
        '
        Me.butTaskDeleteCancel.Alignment = PPControls.MetroButton.AlignmentValues.Far
        Me.butTaskDeleteCancel.AlignmentOffsetX = 8
        Me.butTaskDeleteCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butTaskDeleteCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.butTaskDeleteCancel.BaseColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.butTaskDeleteCancel.BorderColor = System.Drawing.Color.Empty
        Me.butTaskDeleteCancel.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butTaskDeleteCancel.BorderSize = 2.0!
        Me.butTaskDeleteCancel.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.butTaskDeleteCancel.ClickBorderColor = System.Drawing.Color.Empty
        Me.butTaskDeleteCancel.ClickForeColor = System.Drawing.Color.Empty
        Me.butTaskDeleteCancel.DisabledBackColor = System.Drawing.Color.Empty
        Me.butTaskDeleteCancel.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butTaskDeleteCancel.DisabledForeColor = System.Drawing.Color.Empty
        Me.butTaskDeleteCancel.DisabledOpacity = 35.0!
        Me.butTaskDeleteCancel.Enabled = False
        Me.butTaskDeleteCancel.FocusBackColor = System.Drawing.Color.Empty
        Me.butTaskDeleteCancel.FocusBorderColor = System.Drawing.Color.Empty
        Me.butTaskDeleteCancel.FocusForeColor = System.Drawing.Color.Empty
        Me.butTaskDeleteCancel.HoverBackColor = System.Drawing.Color.Empty
        Me.butTaskDeleteCancel.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.butTaskDeleteCancel.HoverForeColor = System.Drawing.Color.Empty
        Me.butTaskDeleteCancel.Icon = My.Resources.Resources.delete2
        Me.butTaskDeleteCancel.IconScaling = 100
        Me.butTaskDeleteCancel.InvertIconColours = False
        Me.butTaskDeleteCancel.Location = New System.Drawing.Point(394, 8)
        Me.butTaskDeleteCancel.Name = "butTaskDeleteCancel"
        Me.butTaskDeleteCancel.Selected = False
        Me.butTaskDeleteCancel.Size = New System.Drawing.Size(38, 38)
        Me.butTaskDeleteCancel.TabIndex = 3
        Me.butTaskDeleteCancel.Text = Nothing
        '
        'butTaskEditSave
        '
        Me.butTaskEditSave.Alignment = PPControls.MetroButton.AlignmentValues.Far
        Me.butTaskEditSave.AlignmentOffsetX = 8
        Me.butTaskEditSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butTaskEditSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.butTaskEditSave.BaseColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.butTaskEditSave.BorderColor = System.Drawing.Color.Empty
        Me.butTaskEditSave.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butTaskEditSave.BorderSize = 2.0!
        Me.butTaskEditSave.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.butTaskEditSave.ClickBorderColor = System.Drawing.Color.Empty
        Me.butTaskEditSave.ClickForeColor = System.Drawing.Color.Empty
        Me.butTaskEditSave.DisabledBackColor = System.Drawing.Color.Empty
        Me.butTaskEditSave.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butTaskEditSave.DisabledForeColor = System.Drawing.Color.Empty
        Me.butTaskEditSave.DisabledOpacity = 35.0!
        Me.butTaskEditSave.Enabled = False
        Me.butTaskEditSave.FocusBackColor = System.Drawing.Color.Empty
        Me.butTaskEditSave.FocusBorderColor = System.Drawing.Color.Empty
        Me.butTaskEditSave.FocusForeColor = System.Drawing.Color.Empty
        Me.butTaskEditSave.HoverBackColor = System.Drawing.Color.Empty
        Me.butTaskEditSave.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.butTaskEditSave.HoverForeColor = System.Drawing.Color.Empty
        Me.butTaskEditSave.Icon = My.Resources.Resources.edit2
        Me.butTaskEditSave.IconScaling = 100
        Me.butTaskEditSave.InvertIconColours = False
        Me.butTaskEditSave.Location = New System.Drawing.Point(350, 8)
        Me.butTaskEditSave.Name = "butTaskEditSave"
        Me.butTaskEditSave.Selected = False
        Me.butTaskEditSave.Size = New System.Drawing.Size(38, 38)
        Me.butTaskEditSave.TabIndex = 2
        Me.butTaskEditSave.Text = Nothing
        '
        'panJobComms
        '
        Me.panJobComms.Controls.Add(Me.txtCommNote)
        Me.panJobComms.Controls.Add(Me.lstCommDateTime)
        Me.panJobComms.Location = New System.Drawing.Point(5, 58)
        Me.panJobComms.Name = "panJobComms"
        Me.panJobComms.Size = New System.Drawing.Size(246, 145)
        Me.panJobComms.TabIndex = 44
        Me.panJobComms.Visible = False
        '
        'txtCommNote
        '
        Me.txtCommNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCommNote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCommNote.Location = New System.Drawing.Point(0, 29)
        Me.txtCommNote.Multiline = True
        Me.txtCommNote.Name = "txtCommNote"
        Me.txtCommNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCommNote.Size = New System.Drawing.Size(246, 116)
        Me.txtCommNote.TabIndex = 1
        Me.txtCommNote.Tag = "Message"
        '
        'lstCommDateTime
        '
        Me.lstCommDateTime.CustomFormat = "dd-MMM-yyyy, h:mm:ss tt"
        Me.lstCommDateTime.Dock = System.Windows.Forms.DockStyle.Top
        Me.lstCommDateTime.Font = New System.Drawing.Font("Open Sans", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCommDateTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.lstCommDateTime.Location = New System.Drawing.Point(0, 0)
        Me.lstCommDateTime.Name = "lstCommDateTime"
        Me.lstCommDateTime.Size = New System.Drawing.Size(246, 29)
        Me.lstCommDateTime.TabIndex = 0
        Me.lstCommDateTime.Tag = "DateTimeSentReceived"
        '
        'splitMain
        '
        Me.splitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitMain.Location = New System.Drawing.Point(5, 5)
        Me.splitMain.Name = "splitMain"
        Me.splitMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitMain.Panel1
        '
        Me.splitMain.Panel1.Controls.Add(Me.splitTop)
        '
        'splitMain.Panel2
        '
        Me.splitMain.Panel2.Controls.Add(Me.butCommSMS)
        Me.splitMain.Panel2.Controls.Add(Me.butCommDeleteCancel)
        Me.splitMain.Panel2.Controls.Add(Me.panJobComms)
        Me.splitMain.Panel2.Controls.Add(Me.butCommEditSave)
        Me.splitMain.Panel2.Controls.Add(Me.grdJobComms)
        Me.splitMain.Panel2.Controls.Add(Me.butCommAdd)
        Me.splitMain.Panel2.Controls.Add(Me.Label3)
        Me.splitMain.Size = New System.Drawing.Size(899, 631)
        Me.splitMain.SplitterDistance = 286
        Me.splitMain.TabIndex = 41
        '
        'butCommSMS
        '
        Me.butCommSMS.Alignment = PPControls.MetroButton.AlignmentValues.Far
        Me.butCommSMS.AlignmentOffsetX = 8
        Me.butCommSMS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCommSMS.BackColor = System.Drawing.Color.DarkOrchid
        Me.butCommSMS.BaseColor = System.Drawing.Color.DarkOrchid
        Me.butCommSMS.BorderColor = System.Drawing.Color.Empty
        Me.butCommSMS.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butCommSMS.BorderSize = 2.0!
        Me.butCommSMS.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.butCommSMS.ClickBorderColor = System.Drawing.Color.Empty
        Me.butCommSMS.ClickForeColor = System.Drawing.Color.Empty
        Me.butCommSMS.DisabledBackColor = System.Drawing.Color.Empty
        Me.butCommSMS.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butCommSMS.DisabledForeColor = System.Drawing.Color.Empty
        Me.butCommSMS.DisabledOpacity = 35.0!
        Me.butCommSMS.FocusBackColor = System.Drawing.Color.Empty
        Me.butCommSMS.FocusBorderColor = System.Drawing.Color.Empty
        Me.butCommSMS.FocusForeColor = System.Drawing.Color.Empty
        Me.butCommSMS.HoverBackColor = System.Drawing.Color.Empty
        Me.butCommSMS.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.butCommSMS.HoverForeColor = System.Drawing.Color.Empty
        Me.butCommSMS.Icon = My.Resources.Resources.mobile2_white
        Me.butCommSMS.IconScaling = 75
        Me.butCommSMS.InvertIconColours = False
        Me.butCommSMS.Location = New System.Drawing.Point(688, 8)
        Me.butCommSMS.Name = "butCommSMS"
        Me.butCommSMS.Selected = False
        Me.butCommSMS.Size = New System.Drawing.Size(38, 38)
        Me.butCommSMS.TabIndex = 2
        Me.butCommSMS.Text = Nothing
        '
        'butCommDeleteCancel
        '
        Me.butCommDeleteCancel.Alignment = PPControls.MetroButton.AlignmentValues.Far
        Me.butCommDeleteCancel.AlignmentOffsetX = 8
        Me.butCommDeleteCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCommDeleteCancel.BackColor = System.Drawing.Color.DarkOrchid
        Me.butCommDeleteCancel.BaseColor = System.Drawing.Color.DarkOrchid
        Me.butCommDeleteCancel.BorderColor = System.Drawing.Color.Empty
        Me.butCommDeleteCancel.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butCommDeleteCancel.BorderSize = 2.0!
        Me.butCommDeleteCancel.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.butCommDeleteCancel.ClickBorderColor = System.Drawing.Color.Empty
        Me.butCommDeleteCancel.ClickForeColor = System.Drawing.Color.Empty
        Me.butCommDeleteCancel.DisabledBackColor = System.Drawing.Color.Empty
        Me.butCommDeleteCancel.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butCommDeleteCancel.DisabledForeColor = System.Drawing.Color.Empty
        Me.butCommDeleteCancel.DisabledOpacity = 35.0!
        Me.butCommDeleteCancel.Enabled = False
        Me.butCommDeleteCancel.FocusBackColor = System.Drawing.Color.Empty
        Me.butCommDeleteCancel.FocusBorderColor = System.Drawing.Color.Empty
        Me.butCommDeleteCancel.FocusForeColor = System.Drawing.Color.Empty
        Me.butCommDeleteCancel.HoverBackColor = System.Drawing.Color.Empty
        Me.butCommDeleteCancel.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.butCommDeleteCancel.HoverForeColor = System.Drawing.Color.Empty
        Me.butCommDeleteCancel.Icon = My.Resources.Resources.delete2
        Me.butCommDeleteCancel.IconScaling = 100
        Me.butCommDeleteCancel.InvertIconColours = False
        Me.butCommDeleteCancel.Location = New System.Drawing.Point(851, 8)
        Me.butCommDeleteCancel.Name = "butCommDeleteCancel"
        Me.butCommDeleteCancel.Selected = False
        Me.butCommDeleteCancel.Size = New System.Drawing.Size(38, 38)
        Me.butCommDeleteCancel.TabIndex = 5
        Me.butCommDeleteCancel.Text = Nothing
        '
        'butCommEditSave
        '
        Me.butCommEditSave.Alignment = PPControls.MetroButton.AlignmentValues.Far
        Me.butCommEditSave.AlignmentOffsetX = 8
        Me.butCommEditSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCommEditSave.BackColor = System.Drawing.Color.DarkOrchid
        Me.butCommEditSave.BaseColor = System.Drawing.Color.DarkOrchid
        Me.butCommEditSave.BorderColor = System.Drawing.Color.Empty
        Me.butCommEditSave.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butCommEditSave.BorderSize = 2.0!
        Me.butCommEditSave.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.butCommEditSave.ClickBorderColor = System.Drawing.Color.Empty
        Me.butCommEditSave.ClickForeColor = System.Drawing.Color.Empty
        Me.butCommEditSave.DisabledBackColor = System.Drawing.Color.Empty
        Me.butCommEditSave.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butCommEditSave.DisabledForeColor = System.Drawing.Color.Empty
        Me.butCommEditSave.DisabledOpacity = 35.0!
        Me.butCommEditSave.Enabled = False
        Me.butCommEditSave.FocusBackColor = System.Drawing.Color.Empty
        Me.butCommEditSave.FocusBorderColor = System.Drawing.Color.Empty
        Me.butCommEditSave.FocusForeColor = System.Drawing.Color.Empty
        Me.butCommEditSave.HoverBackColor = System.Drawing.Color.Empty
        Me.butCommEditSave.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.butCommEditSave.HoverForeColor = System.Drawing.Color.Empty
        Me.butCommEditSave.Icon = My.Resources.Resources.edit2
        Me.butCommEditSave.IconScaling = 100
        Me.butCommEditSave.InvertIconColours = False
        Me.butCommEditSave.Location = New System.Drawing.Point(807, 8)
        Me.butCommEditSave.Name = "butCommEditSave"
        Me.butCommEditSave.Selected = False
        Me.butCommEditSave.Size = New System.Drawing.Size(38, 38)
        Me.butCommEditSave.TabIndex = 4
        Me.butCommEditSave.Text = Nothing
        '
        'butCommAdd
        '
        Me.butCommAdd.Alignment = PPControls.MetroButton.AlignmentValues.Far
        Me.butCommAdd.AlignmentOffsetX = 8
        Me.butCommAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCommAdd.BackColor = System.Drawing.Color.DarkOrchid
        Me.butCommAdd.BaseColor = System.Drawing.Color.DarkOrchid
        Me.butCommAdd.BorderColor = System.Drawing.Color.Empty
        Me.butCommAdd.BorderShape = PPControls.MetroButton.BorderShapeValues.Round
        Me.butCommAdd.BorderSize = 2.0!
        Me.butCommAdd.ClickBackColor = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.butCommAdd.ClickBorderColor = System.Drawing.Color.Empty
        Me.butCommAdd.ClickForeColor = System.Drawing.Color.Empty
        Me.butCommAdd.DisabledBackColor = System.Drawing.Color.Empty
        Me.butCommAdd.DisabledBorderColor = System.Drawing.Color.Empty
        Me.butCommAdd.DisabledForeColor = System.Drawing.Color.Empty
        Me.butCommAdd.DisabledOpacity = 35.0!
        Me.butCommAdd.FocusBackColor = System.Drawing.Color.Empty
        Me.butCommAdd.FocusBorderColor = System.Drawing.Color.Empty
        Me.butCommAdd.FocusForeColor = System.Drawing.Color.Empty
        Me.butCommAdd.HoverBackColor = System.Drawing.Color.Empty
        Me.butCommAdd.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.butCommAdd.HoverForeColor = System.Drawing.Color.Empty
        Me.butCommAdd.Icon = My.Resources.Resources.add2
        Me.butCommAdd.IconScaling = 100
        Me.butCommAdd.InvertIconColours = False
        Me.butCommAdd.Location = New System.Drawing.Point(763, 8)
        Me.butCommAdd.Name = "butCommAdd"
        Me.butCommAdd.Selected = False
        Me.butCommAdd.Size = New System.Drawing.Size(38, 38)
        Me.butCommAdd.TabIndex = 3
        Me.butCommAdd.Text = Nothing
        '
        'fJobNotes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(909, 641)
        Me.Controls.Add(Me.splitMain)
        Me.Font = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fJobNotes"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "fJobNotes"
        CType(Me.grdTaskNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdJobNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdJobComms, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitTop.Panel1.ResumeLayout(False)
        Me.splitTop.Panel2.ResumeLayout(False)
        CType(Me.splitTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitTop.ResumeLayout(False)
        Me.panJobNotes.ResumeLayout(False)
        Me.panJobNotes.PerformLayout()
        Me.panTaskNotes.ResumeLayout(False)
        Me.panTaskNotes.PerformLayout()
        Me.panJobComms.ResumeLayout(False)
        Me.panJobComms.PerformLayout()
        Me.splitMain.Panel1.ResumeLayout(False)
        Me.splitMain.Panel2.ResumeLayout(False)
        CType(Me.splitMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdTaskNotes As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grdJobNotes As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents grdJobComms As System.Windows.Forms.DataGridView
    Friend WithEvents splitTop As System.Windows.Forms.SplitContainer
    Friend WithEvents butNoteAdd As PPControls.MetroButton
    Friend WithEvents butNoteEditSave As PPControls.MetroButton
    Friend WithEvents butNoteDeleteCancel As PPControls.MetroButton
    Friend WithEvents panJobNotes As System.Windows.Forms.Panel
    Friend WithEvents lstNoteDateTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtJobNote As System.Windows.Forms.TextBox
    Friend WithEvents splitMain As System.Windows.Forms.SplitContainer
    Friend WithEvents butCommDeleteCancel As PPControls.MetroButton
    Friend WithEvents butCommEditSave As PPControls.MetroButton
    Friend WithEvents butCommAdd As PPControls.MetroButton
    Friend WithEvents panJobComms As System.Windows.Forms.Panel
    Friend WithEvents txtCommNote As System.Windows.Forms.TextBox
    Friend WithEvents lstCommDateTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents butTaskDeleteCancel As PPControls.MetroButton
    Friend WithEvents butTaskEditSave As PPControls.MetroButton
    Friend WithEvents panTaskNotes As System.Windows.Forms.Panel
    Friend WithEvents txtTaskNote As System.Windows.Forms.TextBox
    Friend WithEvents butCommSMS As PPControls.MetroButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkCustomerVisibleNote As System.Windows.Forms.CheckBox
End Class
