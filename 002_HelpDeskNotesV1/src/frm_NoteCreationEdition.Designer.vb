<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_NoteCreationEdition
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim NoteNameLabel As System.Windows.Forms.Label
		Dim NoteTextLabel As System.Windows.Forms.Label
		Dim Label1 As System.Windows.Forms.Label
		Dim Label2 As System.Windows.Forms.Label
		Dim Label3 As System.Windows.Forms.Label
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_NoteCreationEdition))
		Me.bs_Categorys_Notes = New System.Windows.Forms.BindingSource(Me.components)
		Me.Ds_HelpDeskNotes = New HelpDesk_Notes_V1.ds_HelpDeskNotes()
		Me.txtb_NoteName = New System.Windows.Forms.TextBox()
		Me.cms_CopyPaste = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.ctsmi_Copy = New System.Windows.Forms.ToolStripMenuItem()
		Me.ctsmi_Paste = New System.Windows.Forms.ToolStripMenuItem()
		Me.rtb_NoteText = New System.Windows.Forms.RichTextBox()
		Me.bs_Pictures = New System.Windows.Forms.BindingSource(Me.components)
		Me.bs_Files = New System.Windows.Forms.BindingSource(Me.components)
		Me.bs_Links = New System.Windows.Forms.BindingSource(Me.components)
		Me.tlp_Notes = New System.Windows.Forms.TableLayoutPanel()
		Me.pnl_LinkControl = New System.Windows.Forms.Panel()
		Me.btn_Delete_Link = New System.Windows.Forms.Button()
		Me.btn_AddLink = New System.Windows.Forms.Button()
		Me.pnl_FileControl = New System.Windows.Forms.Panel()
		Me.btn_AddFile = New System.Windows.Forms.Button()
		Me.btn_Delete_File = New System.Windows.Forms.Button()
		Me.pnl_PicControl = New System.Windows.Forms.Panel()
		Me.btn_AddPicture = New System.Windows.Forms.Button()
		Me.btn_Delete_Picture = New System.Windows.Forms.Button()
		Me.pnl_Links = New System.Windows.Forms.Panel()
		Me.lstb_Links = New System.Windows.Forms.ListBox()
		Me.pnl_Files = New System.Windows.Forms.Panel()
		Me.lstb_Files = New System.Windows.Forms.ListBox()
		Me.cms_ShowInFolder = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.tsmi_ShowFolder = New System.Windows.Forms.ToolStripMenuItem()
		Me.pnl_NoteText = New System.Windows.Forms.Panel()
		Me.pnl_Pictures = New System.Windows.Forms.Panel()
		Me.lstb_Pictures = New System.Windows.Forms.ListBox()
		Me.pnl_NoteName = New System.Windows.Forms.Panel()
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.btn_Cancel = New System.Windows.Forms.Button()
		Me.btn_Save = New System.Windows.Forms.Button()
		Me.PathBoundPictureBox1 = New HelpDesk_Notes_V1.PathBoundPictureBox()
		NoteNameLabel = New System.Windows.Forms.Label()
		NoteTextLabel = New System.Windows.Forms.Label()
		Label1 = New System.Windows.Forms.Label()
		Label2 = New System.Windows.Forms.Label()
		Label3 = New System.Windows.Forms.Label()
		CType(Me.bs_Categorys_Notes, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Ds_HelpDeskNotes, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.cms_CopyPaste.SuspendLayout()
		CType(Me.bs_Pictures, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.bs_Files, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.bs_Links, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.tlp_Notes.SuspendLayout()
		Me.pnl_LinkControl.SuspendLayout()
		Me.pnl_FileControl.SuspendLayout()
		Me.pnl_PicControl.SuspendLayout()
		Me.pnl_Links.SuspendLayout()
		Me.pnl_Files.SuspendLayout()
		Me.cms_ShowInFolder.SuspendLayout()
		Me.pnl_NoteText.SuspendLayout()
		Me.pnl_Pictures.SuspendLayout()
		Me.pnl_NoteName.SuspendLayout()
		Me.Panel1.SuspendLayout()
		Me.SuspendLayout()
		'
		'NoteNameLabel
		'
		NoteNameLabel.AutoSize = True
		NoteNameLabel.Location = New System.Drawing.Point(2, 5)
		NoteNameLabel.Name = "NoteNameLabel"
		NoteNameLabel.Size = New System.Drawing.Size(64, 13)
		NoteNameLabel.TabIndex = 1
		NoteNameLabel.Text = "Note Name:"
		'
		'NoteTextLabel
		'
		NoteTextLabel.Dock = System.Windows.Forms.DockStyle.Top
		NoteTextLabel.Location = New System.Drawing.Point(0, 0)
		NoteTextLabel.Name = "NoteTextLabel"
		NoteTextLabel.Size = New System.Drawing.Size(373, 13)
		NoteTextLabel.TabIndex = 2
		NoteTextLabel.Text = "Note Text:"
		NoteTextLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label1
		'
		Label1.AutoSize = True
		Label1.Dock = System.Windows.Forms.DockStyle.Fill
		Label1.Location = New System.Drawing.Point(386, 2)
		Label1.Name = "Label1"
		Label1.Size = New System.Drawing.Size(142, 30)
		Label1.TabIndex = 9
		Label1.Text = "Pictures"
		Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label2
		'
		Label2.AutoSize = True
		Label2.Dock = System.Windows.Forms.DockStyle.Fill
		Label2.Location = New System.Drawing.Point(536, 2)
		Label2.Name = "Label2"
		Label2.Size = New System.Drawing.Size(142, 30)
		Label2.TabIndex = 11
		Label2.Text = "Files"
		Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label3
		'
		Label3.AutoSize = True
		Label3.Dock = System.Windows.Forms.DockStyle.Fill
		Label3.Location = New System.Drawing.Point(686, 2)
		Label3.Name = "Label3"
		Label3.Size = New System.Drawing.Size(143, 30)
		Label3.TabIndex = 12
		Label3.Text = "Links"
		Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'bs_Categorys_Notes
		'
		Me.bs_Categorys_Notes.DataMember = "dt_Notes"
		Me.bs_Categorys_Notes.DataSource = Me.Ds_HelpDeskNotes
		'
		'Ds_HelpDeskNotes
		'
		Me.Ds_HelpDeskNotes.DataSetName = "ds_HelpDeskNotes"
		Me.Ds_HelpDeskNotes.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
		'
		'txtb_NoteName
		'
		Me.txtb_NoteName.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtb_NoteName.ContextMenuStrip = Me.cms_CopyPaste
		Me.txtb_NoteName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bs_Categorys_Notes, "NoteName", True))
		Me.txtb_NoteName.Location = New System.Drawing.Point(66, 2)
		Me.txtb_NoteName.Name = "txtb_NoteName"
		Me.txtb_NoteName.Size = New System.Drawing.Size(307, 20)
		Me.txtb_NoteName.TabIndex = 0
		'
		'cms_CopyPaste
		'
		Me.cms_CopyPaste.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctsmi_Copy, Me.ctsmi_Paste})
		Me.cms_CopyPaste.Name = "cms_CopyPaste"
		Me.cms_CopyPaste.ShowImageMargin = False
		Me.cms_CopyPaste.Size = New System.Drawing.Size(78, 48)
		'
		'ctsmi_Copy
		'
		Me.ctsmi_Copy.Name = "ctsmi_Copy"
		Me.ctsmi_Copy.Size = New System.Drawing.Size(77, 22)
		Me.ctsmi_Copy.Text = "Copy"
		'
		'ctsmi_Paste
		'
		Me.ctsmi_Paste.Name = "ctsmi_Paste"
		Me.ctsmi_Paste.Size = New System.Drawing.Size(77, 22)
		Me.ctsmi_Paste.Text = "Paste"
		'
		'rtb_NoteText
		'
		Me.rtb_NoteText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.rtb_NoteText.ContextMenuStrip = Me.cms_CopyPaste
		Me.rtb_NoteText.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bs_Categorys_Notes, "NoteText", True))
		Me.rtb_NoteText.Dock = System.Windows.Forms.DockStyle.Fill
		Me.rtb_NoteText.Location = New System.Drawing.Point(0, 13)
		Me.rtb_NoteText.Name = "rtb_NoteText"
		Me.rtb_NoteText.Size = New System.Drawing.Size(373, 298)
		Me.rtb_NoteText.TabIndex = 1
		Me.rtb_NoteText.Text = ""
		'
		'bs_Pictures
		'
		Me.bs_Pictures.DataMember = "rel_Note_Pic"
		Me.bs_Pictures.DataSource = Me.bs_Categorys_Notes
		'
		'bs_Files
		'
		Me.bs_Files.DataMember = "rel_Note_File"
		Me.bs_Files.DataSource = Me.bs_Categorys_Notes
		'
		'bs_Links
		'
		Me.bs_Links.DataMember = "rel_Note_Link"
		Me.bs_Links.DataSource = Me.bs_Categorys_Notes
		'
		'tlp_Notes
		'
		Me.tlp_Notes.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Outset
		Me.tlp_Notes.ColumnCount = 4
		Me.tlp_Notes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 46.0!))
		Me.tlp_Notes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.0!))
		Me.tlp_Notes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.0!))
		Me.tlp_Notes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.0!))
		Me.tlp_Notes.Controls.Add(Me.pnl_LinkControl, 3, 2)
		Me.tlp_Notes.Controls.Add(Me.pnl_FileControl, 2, 2)
		Me.tlp_Notes.Controls.Add(Me.pnl_PicControl, 1, 2)
		Me.tlp_Notes.Controls.Add(Label3, 3, 0)
		Me.tlp_Notes.Controls.Add(Label2, 2, 0)
		Me.tlp_Notes.Controls.Add(Me.pnl_Links, 3, 1)
		Me.tlp_Notes.Controls.Add(Label1, 1, 0)
		Me.tlp_Notes.Controls.Add(Me.pnl_Files, 2, 1)
		Me.tlp_Notes.Controls.Add(Me.pnl_NoteText, 0, 1)
		Me.tlp_Notes.Controls.Add(Me.pnl_Pictures, 1, 1)
		Me.tlp_Notes.Controls.Add(Me.pnl_NoteName, 0, 0)
		Me.tlp_Notes.Controls.Add(Me.Panel1, 0, 2)
		Me.tlp_Notes.Dock = System.Windows.Forms.DockStyle.Fill
		Me.tlp_Notes.Location = New System.Drawing.Point(0, 0)
		Me.tlp_Notes.Name = "tlp_Notes"
		Me.tlp_Notes.RowCount = 3
		Me.tlp_Notes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
		Me.tlp_Notes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
		Me.tlp_Notes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
		Me.tlp_Notes.Size = New System.Drawing.Size(834, 411)
		Me.tlp_Notes.TabIndex = 7
		'
		'pnl_LinkControl
		'
		Me.pnl_LinkControl.Controls.Add(Me.btn_Delete_Link)
		Me.pnl_LinkControl.Controls.Add(Me.btn_AddLink)
		Me.pnl_LinkControl.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnl_LinkControl.Location = New System.Drawing.Point(686, 356)
		Me.pnl_LinkControl.Name = "pnl_LinkControl"
		Me.pnl_LinkControl.Size = New System.Drawing.Size(143, 50)
		Me.pnl_LinkControl.TabIndex = 14
		'
		'btn_Delete_Link
		'
		Me.btn_Delete_Link.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.btn_Delete_Link.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btn_Delete_Link.Location = New System.Drawing.Point(0, 27)
		Me.btn_Delete_Link.Name = "btn_Delete_Link"
		Me.btn_Delete_Link.Size = New System.Drawing.Size(143, 23)
		Me.btn_Delete_Link.TabIndex = 9
		Me.btn_Delete_Link.TabStop = False
		Me.btn_Delete_Link.Text = "Delete"
		Me.btn_Delete_Link.UseVisualStyleBackColor = True
		'
		'btn_AddLink
		'
		Me.btn_AddLink.Dock = System.Windows.Forms.DockStyle.Top
		Me.btn_AddLink.Enabled = False
		Me.btn_AddLink.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btn_AddLink.Location = New System.Drawing.Point(0, 0)
		Me.btn_AddLink.Name = "btn_AddLink"
		Me.btn_AddLink.Size = New System.Drawing.Size(143, 23)
		Me.btn_AddLink.TabIndex = 8
		Me.btn_AddLink.TabStop = False
		Me.btn_AddLink.Text = "Add"
		Me.btn_AddLink.UseVisualStyleBackColor = True
		'
		'pnl_FileControl
		'
		Me.pnl_FileControl.Controls.Add(Me.btn_AddFile)
		Me.pnl_FileControl.Controls.Add(Me.btn_Delete_File)
		Me.pnl_FileControl.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnl_FileControl.Location = New System.Drawing.Point(536, 356)
		Me.pnl_FileControl.Name = "pnl_FileControl"
		Me.pnl_FileControl.Size = New System.Drawing.Size(142, 50)
		Me.pnl_FileControl.TabIndex = 14
		'
		'btn_AddFile
		'
		Me.btn_AddFile.Dock = System.Windows.Forms.DockStyle.Top
		Me.btn_AddFile.Enabled = False
		Me.btn_AddFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btn_AddFile.Location = New System.Drawing.Point(0, 0)
		Me.btn_AddFile.Name = "btn_AddFile"
		Me.btn_AddFile.Size = New System.Drawing.Size(142, 23)
		Me.btn_AddFile.TabIndex = 6
		Me.btn_AddFile.TabStop = False
		Me.btn_AddFile.Text = "Add"
		Me.btn_AddFile.UseVisualStyleBackColor = True
		'
		'btn_Delete_File
		'
		Me.btn_Delete_File.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.btn_Delete_File.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btn_Delete_File.Location = New System.Drawing.Point(0, 27)
		Me.btn_Delete_File.Name = "btn_Delete_File"
		Me.btn_Delete_File.Size = New System.Drawing.Size(142, 23)
		Me.btn_Delete_File.TabIndex = 7
		Me.btn_Delete_File.TabStop = False
		Me.btn_Delete_File.Text = "Delete"
		Me.btn_Delete_File.UseVisualStyleBackColor = True
		'
		'pnl_PicControl
		'
		Me.pnl_PicControl.Controls.Add(Me.btn_AddPicture)
		Me.pnl_PicControl.Controls.Add(Me.btn_Delete_Picture)
		Me.pnl_PicControl.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnl_PicControl.Location = New System.Drawing.Point(386, 356)
		Me.pnl_PicControl.Name = "pnl_PicControl"
		Me.pnl_PicControl.Size = New System.Drawing.Size(142, 50)
		Me.pnl_PicControl.TabIndex = 14
		'
		'btn_AddPicture
		'
		Me.btn_AddPicture.Dock = System.Windows.Forms.DockStyle.Top
		Me.btn_AddPicture.Enabled = False
		Me.btn_AddPicture.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btn_AddPicture.Location = New System.Drawing.Point(0, 0)
		Me.btn_AddPicture.Name = "btn_AddPicture"
		Me.btn_AddPicture.Size = New System.Drawing.Size(142, 23)
		Me.btn_AddPicture.TabIndex = 4
		Me.btn_AddPicture.TabStop = False
		Me.btn_AddPicture.Text = "Add"
		Me.btn_AddPicture.UseVisualStyleBackColor = True
		'
		'btn_Delete_Picture
		'
		Me.btn_Delete_Picture.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.btn_Delete_Picture.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btn_Delete_Picture.Location = New System.Drawing.Point(0, 27)
		Me.btn_Delete_Picture.Name = "btn_Delete_Picture"
		Me.btn_Delete_Picture.Size = New System.Drawing.Size(142, 23)
		Me.btn_Delete_Picture.TabIndex = 5
		Me.btn_Delete_Picture.TabStop = False
		Me.btn_Delete_Picture.Text = "Delete"
		Me.btn_Delete_Picture.UseVisualStyleBackColor = True
		'
		'pnl_Links
		'
		Me.pnl_Links.Controls.Add(Me.lstb_Links)
		Me.pnl_Links.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnl_Links.Location = New System.Drawing.Point(686, 37)
		Me.pnl_Links.Name = "pnl_Links"
		Me.pnl_Links.Size = New System.Drawing.Size(143, 311)
		Me.pnl_Links.TabIndex = 10
		'
		'lstb_Links
		'
		Me.lstb_Links.DataSource = Me.bs_Links
		Me.lstb_Links.DisplayMember = "LinkName"
		Me.lstb_Links.Dock = System.Windows.Forms.DockStyle.Fill
		Me.lstb_Links.FormattingEnabled = True
		Me.lstb_Links.IntegralHeight = False
		Me.lstb_Links.Location = New System.Drawing.Point(0, 0)
		Me.lstb_Links.Name = "lstb_Links"
		Me.lstb_Links.Size = New System.Drawing.Size(143, 311)
		Me.lstb_Links.TabIndex = 13
		Me.lstb_Links.TabStop = False
		Me.lstb_Links.ValueMember = "LinkID"
		'
		'pnl_Files
		'
		Me.pnl_Files.Controls.Add(Me.lstb_Files)
		Me.pnl_Files.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnl_Files.Location = New System.Drawing.Point(536, 37)
		Me.pnl_Files.Name = "pnl_Files"
		Me.pnl_Files.Size = New System.Drawing.Size(142, 311)
		Me.pnl_Files.TabIndex = 9
		'
		'lstb_Files
		'
		Me.lstb_Files.ContextMenuStrip = Me.cms_ShowInFolder
		Me.lstb_Files.DataSource = Me.bs_Files
		Me.lstb_Files.DisplayMember = "FileName"
		Me.lstb_Files.Dock = System.Windows.Forms.DockStyle.Fill
		Me.lstb_Files.FormattingEnabled = True
		Me.lstb_Files.IntegralHeight = False
		Me.lstb_Files.Location = New System.Drawing.Point(0, 0)
		Me.lstb_Files.Name = "lstb_Files"
		Me.lstb_Files.Size = New System.Drawing.Size(142, 311)
		Me.lstb_Files.TabIndex = 12
		Me.lstb_Files.TabStop = False
		Me.lstb_Files.ValueMember = "FileID"
		'
		'cms_ShowInFolder
		'
		Me.cms_ShowInFolder.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_ShowFolder})
		Me.cms_ShowInFolder.Name = "cms_CopyPaste"
		Me.cms_ShowInFolder.ShowImageMargin = False
		Me.cms_ShowInFolder.Size = New System.Drawing.Size(128, 26)
		'
		'tsmi_ShowFolder
		'
		Me.tsmi_ShowFolder.Name = "tsmi_ShowFolder"
		Me.tsmi_ShowFolder.Size = New System.Drawing.Size(127, 22)
		Me.tsmi_ShowFolder.Text = "Show in Folder"
		'
		'pnl_NoteText
		'
		Me.pnl_NoteText.Controls.Add(Me.rtb_NoteText)
		Me.pnl_NoteText.Controls.Add(NoteTextLabel)
		Me.pnl_NoteText.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnl_NoteText.Location = New System.Drawing.Point(5, 37)
		Me.pnl_NoteText.Name = "pnl_NoteText"
		Me.pnl_NoteText.Size = New System.Drawing.Size(373, 311)
		Me.pnl_NoteText.TabIndex = 8
		'
		'pnl_Pictures
		'
		Me.pnl_Pictures.Controls.Add(Me.lstb_Pictures)
		Me.pnl_Pictures.Controls.Add(Me.PathBoundPictureBox1)
		Me.pnl_Pictures.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnl_Pictures.Location = New System.Drawing.Point(386, 37)
		Me.pnl_Pictures.Name = "pnl_Pictures"
		Me.pnl_Pictures.Size = New System.Drawing.Size(142, 311)
		Me.pnl_Pictures.TabIndex = 8
		'
		'lstb_Pictures
		'
		Me.lstb_Pictures.ContextMenuStrip = Me.cms_ShowInFolder
		Me.lstb_Pictures.DataSource = Me.bs_Pictures
		Me.lstb_Pictures.DisplayMember = "PictureName"
		Me.lstb_Pictures.Dock = System.Windows.Forms.DockStyle.Fill
		Me.lstb_Pictures.FormattingEnabled = True
		Me.lstb_Pictures.IntegralHeight = False
		Me.lstb_Pictures.Location = New System.Drawing.Point(0, 0)
		Me.lstb_Pictures.Name = "lstb_Pictures"
		Me.lstb_Pictures.Size = New System.Drawing.Size(142, 189)
		Me.lstb_Pictures.TabIndex = 12
		Me.lstb_Pictures.TabStop = False
		Me.lstb_Pictures.ValueMember = "PictureID"
		'
		'pnl_NoteName
		'
		Me.pnl_NoteName.Controls.Add(Me.txtb_NoteName)
		Me.pnl_NoteName.Controls.Add(NoteNameLabel)
		Me.pnl_NoteName.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnl_NoteName.Location = New System.Drawing.Point(5, 5)
		Me.pnl_NoteName.Name = "pnl_NoteName"
		Me.pnl_NoteName.Size = New System.Drawing.Size(373, 24)
		Me.pnl_NoteName.TabIndex = 8
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.btn_Cancel)
		Me.Panel1.Controls.Add(Me.btn_Save)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel1.Location = New System.Drawing.Point(5, 356)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(373, 50)
		Me.Panel1.TabIndex = 15
		'
		'btn_Cancel
		'
		Me.btn_Cancel.Anchor = System.Windows.Forms.AnchorStyles.Right
		Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btn_Cancel.Location = New System.Drawing.Point(233, 14)
		Me.btn_Cancel.Name = "btn_Cancel"
		Me.btn_Cancel.Size = New System.Drawing.Size(111, 23)
		Me.btn_Cancel.TabIndex = 3
		Me.btn_Cancel.TabStop = False
		Me.btn_Cancel.Text = "Cancel"
		Me.btn_Cancel.UseVisualStyleBackColor = True
		'
		'btn_Save
		'
		Me.btn_Save.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.btn_Save.Enabled = False
		Me.btn_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btn_Save.Location = New System.Drawing.Point(28, 14)
		Me.btn_Save.Name = "btn_Save"
		Me.btn_Save.Size = New System.Drawing.Size(111, 23)
		Me.btn_Save.TabIndex = 2
		Me.btn_Save.TabStop = False
		Me.btn_Save.Text = "Save"
		Me.btn_Save.UseVisualStyleBackColor = True
		'
		'PathBoundPictureBox1
		'
		Me.PathBoundPictureBox1.BackColor = System.Drawing.Color.Transparent
		Me.PathBoundPictureBox1.BorderColor = System.Drawing.Color.Black
		Me.PathBoundPictureBox1.CenteredImage = True
		Me.PathBoundPictureBox1.DataBindings.Add(New System.Windows.Forms.Binding("PicturePath", Me.bs_Pictures, "PicturePath", True))
		Me.PathBoundPictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.PathBoundPictureBox1.Location = New System.Drawing.Point(0, 189)
		Me.PathBoundPictureBox1.Name = "PathBoundPictureBox1"
		Me.PathBoundPictureBox1.Size = New System.Drawing.Size(142, 122)
		Me.PathBoundPictureBox1.TabIndex = 13
		'
		'frm_NoteCreationEdition
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.White
		Me.ClientSize = New System.Drawing.Size(834, 411)
		Me.Controls.Add(Me.tlp_Notes)
		Me.DoubleBuffered = True
		Me.ForeColor = System.Drawing.Color.Black
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.MinimumSize = New System.Drawing.Size(650, 400)
		Me.Name = "frm_NoteCreationEdition"
		Me.ShowIcon = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Note"
		CType(Me.bs_Categorys_Notes, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Ds_HelpDeskNotes, System.ComponentModel.ISupportInitialize).EndInit()
		Me.cms_CopyPaste.ResumeLayout(False)
		CType(Me.bs_Pictures, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.bs_Files, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.bs_Links, System.ComponentModel.ISupportInitialize).EndInit()
		Me.tlp_Notes.ResumeLayout(False)
		Me.tlp_Notes.PerformLayout()
		Me.pnl_LinkControl.ResumeLayout(False)
		Me.pnl_FileControl.ResumeLayout(False)
		Me.pnl_PicControl.ResumeLayout(False)
		Me.pnl_Links.ResumeLayout(False)
		Me.pnl_Files.ResumeLayout(False)
		Me.cms_ShowInFolder.ResumeLayout(False)
		Me.pnl_NoteText.ResumeLayout(False)
		Me.pnl_Pictures.ResumeLayout(False)
		Me.pnl_NoteName.ResumeLayout(False)
		Me.pnl_NoteName.PerformLayout()
		Me.Panel1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents bs_Categorys_Notes As System.Windows.Forms.BindingSource
    Friend WithEvents txtb_NoteName As System.Windows.Forms.TextBox
    Friend WithEvents rtb_NoteText As System.Windows.Forms.RichTextBox
    Friend WithEvents bs_Pictures As System.Windows.Forms.BindingSource
    Friend WithEvents bs_Files As System.Windows.Forms.BindingSource
    Friend WithEvents bs_Links As System.Windows.Forms.BindingSource
    Friend WithEvents tlp_Notes As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnl_NoteText As System.Windows.Forms.Panel
    Friend WithEvents pnl_Pictures As System.Windows.Forms.Panel
    Friend WithEvents pnl_NoteName As System.Windows.Forms.Panel
    Friend WithEvents pnl_Files As System.Windows.Forms.Panel
    Friend WithEvents pnl_Links As System.Windows.Forms.Panel
    Friend WithEvents pnl_LinkControl As System.Windows.Forms.Panel
    Friend WithEvents btn_Delete_Link As System.Windows.Forms.Button
    Friend WithEvents btn_AddLink As System.Windows.Forms.Button
    Friend WithEvents pnl_FileControl As System.Windows.Forms.Panel
    Friend WithEvents btn_AddFile As System.Windows.Forms.Button
    Friend WithEvents btn_Delete_File As System.Windows.Forms.Button
    Friend WithEvents pnl_PicControl As System.Windows.Forms.Panel
    Friend WithEvents btn_AddPicture As System.Windows.Forms.Button
    Friend WithEvents btn_Delete_Picture As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents cms_CopyPaste As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctsmi_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctsmi_Paste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lstb_Pictures As System.Windows.Forms.ListBox
    Friend WithEvents lstb_Files As System.Windows.Forms.ListBox
    Friend WithEvents lstb_Links As System.Windows.Forms.ListBox
    Friend WithEvents Ds_HelpDeskNotes As HelpDesk_Notes_V1.ds_HelpDeskNotes
    Friend WithEvents cms_ShowInFolder As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmi_ShowFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PathBoundPictureBox1 As HelpDesk_Notes_V1.PathBoundPictureBox
End Class
