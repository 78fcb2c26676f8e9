<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_AddPic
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_AddPic))
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.ofd_Pictures = New System.Windows.Forms.OpenFileDialog()
        Me.Ds_HelpDeskNotes = New HelpDesk_Notes_V1.ds_HelpDeskNotes()
        Me.bs_Pictures = New System.Windows.Forms.BindingSource(Me.components)
        Me.rtb_PicPath = New System.Windows.Forms.RichTextBox()
        Me.txtb_PicName = New System.Windows.Forms.TextBox()
        Me.cms_CopyPaste = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctsmi_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctsmi_Paste = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_Browse = New System.Windows.Forms.Button()
        Me.PathBoundPictureBox1 = New HelpDesk_Notes_V1.PathBoundPictureBox()
        CType(Me.Ds_HelpDeskNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bs_Pictures, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cms_CopyPaste.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_Save
        '
        Me.btn_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save.Location = New System.Drawing.Point(40, 186)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(71, 23)
        Me.btn_Save.TabIndex = 2
        Me.btn_Save.Text = "Save"
        Me.btn_Save.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Location = New System.Drawing.Point(129, 186)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(72, 23)
        Me.btn_Cancel.TabIndex = 3
        Me.btn_Cancel.Text = "Cancel"
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'ofd_Pictures
        '
        Me.ofd_Pictures.FileName = "Choose a Picture"
        Me.ofd_Pictures.Filter = "ImageFiles|*.jpg;*.png;*.bmp;*.ico"
        '
        'Ds_HelpDeskNotes
        '
        Me.Ds_HelpDeskNotes.DataSetName = "ds_HelpDeskNotes"
        Me.Ds_HelpDeskNotes.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'bs_Pictures
        '
        Me.bs_Pictures.DataMember = "dt_Pictures"
        Me.bs_Pictures.DataSource = Me.Ds_HelpDeskNotes
        '
        'rtb_PicPath
        '
        Me.rtb_PicPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtb_PicPath.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bs_Pictures, "PicturePath", True))
        Me.rtb_PicPath.Location = New System.Drawing.Point(5, 182)
        Me.rtb_PicPath.Name = "rtb_PicPath"
        Me.rtb_PicPath.Size = New System.Drawing.Size(0, 0)
        Me.rtb_PicPath.TabIndex = 4
        Me.rtb_PicPath.TabStop = False
        Me.rtb_PicPath.Text = ""
        '
        'txtb_PicName
        '
        Me.txtb_PicName.ContextMenuStrip = Me.cms_CopyPaste
        Me.txtb_PicName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bs_Pictures, "PictureName", True))
        Me.txtb_PicName.Location = New System.Drawing.Point(40, 162)
        Me.txtb_PicName.Name = "txtb_PicName"
        Me.txtb_PicName.Size = New System.Drawing.Size(161, 20)
        Me.txtb_PicName.TabIndex = 5
        '
        'cms_CopyPaste
        '
        Me.cms_CopyPaste.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctsmi_Copy, Me.ctsmi_Paste})
        Me.cms_CopyPaste.Name = "cms_CopyPaste"
        Me.cms_CopyPaste.Size = New System.Drawing.Size(103, 48)
        '
        'ctsmi_Copy
        '
        Me.ctsmi_Copy.Name = "ctsmi_Copy"
        Me.ctsmi_Copy.Size = New System.Drawing.Size(102, 22)
        Me.ctsmi_Copy.Text = "Copy"
        '
        'ctsmi_Paste
        '
        Me.ctsmi_Paste.Name = "ctsmi_Paste"
        Me.ctsmi_Paste.Size = New System.Drawing.Size(102, 22)
        Me.ctsmi_Paste.Text = "Paste"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(-1, 164)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Name:"
        '
        'btn_Browse
        '
        Me.btn_Browse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Browse.Location = New System.Drawing.Point(2, 134)
        Me.btn_Browse.Name = "btn_Browse"
        Me.btn_Browse.Size = New System.Drawing.Size(199, 23)
        Me.btn_Browse.TabIndex = 8
        Me.btn_Browse.Text = "Browse for Picture"
        Me.btn_Browse.UseVisualStyleBackColor = True
        '
        'PathBoundPictureBox1
        '
        Me.PathBoundPictureBox1.AllowDrop = True
        Me.PathBoundPictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PathBoundPictureBox1.BorderColor = System.Drawing.Color.Black
        Me.PathBoundPictureBox1.CenteredImage = True
        Me.PathBoundPictureBox1.Location = New System.Drawing.Point(2, 2)
        Me.PathBoundPictureBox1.Name = "PathBoundPictureBox1"
        Me.PathBoundPictureBox1.Size = New System.Drawing.Size(199, 130)
        Me.PathBoundPictureBox1.TabIndex = 7
        '
        'frm_AddPic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(203, 211)
        Me.Controls.Add(Me.btn_Browse)
        Me.Controls.Add(Me.PathBoundPictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtb_PicName)
        Me.Controls.Add(Me.rtb_PicPath)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Save)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_AddPic"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Picture"
        CType(Me.Ds_HelpDeskNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bs_Pictures, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cms_CopyPaste.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents ofd_Pictures As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Ds_HelpDeskNotes As HelpDesk_Notes_V1.ds_HelpDeskNotes
    Friend WithEvents bs_Pictures As System.Windows.Forms.BindingSource
    Friend WithEvents rtb_PicPath As System.Windows.Forms.RichTextBox
    Friend WithEvents txtb_PicName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cms_CopyPaste As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctsmi_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctsmi_Paste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PathBoundPictureBox1 As HelpDesk_Notes_V1.PathBoundPictureBox
    Friend WithEvents btn_Browse As System.Windows.Forms.Button
End Class
