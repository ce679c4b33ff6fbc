<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fInputBox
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
        Me.butCancel = New System.Windows.Forms.Button()
        Me.butOK = New System.Windows.Forms.Button()
        Me.butDelete = New System.Windows.Forms.Button()
        Me.txtInput = New System.Windows.Forms.TextBox()
        Me.panBot = New System.Windows.Forms.Panel()
        Me.panBot.SuspendLayout()
        Me.SuspendLayout()
        '
        'butCancel
        '
        Me.butCancel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.butCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Location = New System.Drawing.Point(249, 0)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(61, 30)
        Me.butCancel.TabIndex = 0
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'butOK
        '
        Me.butOK.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.butOK.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butOK.Location = New System.Drawing.Point(314, 0)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(61, 30)
        Me.butOK.TabIndex = 1
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = False
        '
        'butDelete
        '
        Me.butDelete.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.butDelete.BackColor = System.Drawing.Color.WhiteSmoke
        Me.butDelete.Image = My.Resources.Resources.delete
        Me.butDelete.Location = New System.Drawing.Point(0, 0)
        Me.butDelete.Name = "butDelete"
        Me.butDelete.Size = New System.Drawing.Size(42, 30)
        Me.butDelete.TabIndex = 2
        Me.butDelete.UseVisualStyleBackColor = False
        '
        'txtInput
        '
        Me.txtInput.BackColor = System.Drawing.Color.White
        Me.txtInput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInput.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput.ForeColor = System.Drawing.Color.Black
        Me.txtInput.Location = New System.Drawing.Point(5, 5)
        Me.txtInput.Multiline = True
        Me.txtInput.Name = "txtInput"
        Me.txtInput.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInput.Size = New System.Drawing.Size(375, 61)
        Me.txtInput.TabIndex = 0
        '
        'panBot
        '
        Me.panBot.BackColor = System.Drawing.Color.White
        Me.panBot.Controls.Add(Me.butDelete)
        Me.panBot.Controls.Add(Me.butCancel)
        Me.panBot.Controls.Add(Me.butOK)
        Me.panBot.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panBot.Location = New System.Drawing.Point(5, 66)
        Me.panBot.Name = "panBot"
        Me.panBot.Size = New System.Drawing.Size(375, 30)
        Me.panBot.TabIndex = 1
        '
        'fInputBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(385, 101)
        Me.Controls.Add(Me.txtInput)
        Me.Controls.Add(Me.panBot)
        Me.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "fInputBox"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "Input"
        Me.panBot.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents butCancel As Button
    Friend WithEvents butOK As Button
    Friend WithEvents butDelete As Button
    Friend WithEvents txtInput As TextBox
    Friend WithEvents panBot As Panel
End Class
