<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_DetailView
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
        Dim Label3 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim NoteNameLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_DetailView))
        Me.bs_Categorys_Notes = New System.Windows.Forms.BindingSource(Me.components)
        Me.Ds_HelpDeskNotes = New HelpDesk_Notes_V1.ds_HelpDeskNotes()
        Me.lstb_Links = New System.Windows.Forms.ListBox()
        Me.bs_Links = New System.Windows.Forms.BindingSource(Me.components)
        Me.lstb_Files = New System.Windows.Forms.ListBox()
        Me.cms_ShowInFolder = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmi_ShowFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.bs_Files = New System.Windows.Forms.BindingSource(Me.components)
        Me.pnl_NoteText = New System.Windows.Forms.Panel()
        Me.rtb_NoteText = New System.Windows.Forms.RichTextBox()
        Me.cms_CopyPaste = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctsmi_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctsmi_Paste = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnl_Pictures = New System.Windows.Forms.Panel()
        Me.lstb_Pictures = New System.Windows.Forms.ListBox()
        Me.bs_Pictures = New System.Windows.Forms.BindingSource(Me.components)
        Me.PicturePathPathBoundPictureBox = New HelpDesk_Notes_V1.PathBoundPictureBox()
        Me.tlp_Notes = New System.Windows.Forms.TableLayoutPanel()
        Me.pnl_NoteName = New System.Windows.Forms.Panel()
        Me.tlp_additionals = New System.Windows.Forms.TableLayoutPanel()
        Me.sc_Detail = New System.Windows.Forms.SplitContainer()
        Label3 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        NoteNameLabel = New System.Windows.Forms.Label()
        CType(Me.bs_Categorys_Notes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_HelpDeskNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bs_Links, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cms_ShowInFolder.SuspendLayout()
        CType(Me.bs_Files, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_NoteText.SuspendLayout()
        Me.cms_CopyPaste.SuspendLayout()
        Me.pnl_Pictures.SuspendLayout()
        CType(Me.bs_Pictures, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlp_Notes.SuspendLayout()
        Me.pnl_NoteName.SuspendLayout()
        Me.tlp_additionals.SuspendLayout()
        CType(Me.sc_Detail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sc_Detail.Panel1.SuspendLayout()
        Me.sc_Detail.Panel2.SuspendLayout()
        Me.sc_Detail.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Label3.Location = New System.Drawing.Point(349, 2)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(166, 28)
        Label3.TabIndex = 12
        Label3.Text = "Links"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Label2.Location = New System.Drawing.Point(177, 2)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(164, 28)
        Label2.TabIndex = 11
        Label2.Text = "Files"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Label1.Location = New System.Drawing.Point(5, 2)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(164, 28)
        Label1.TabIndex = 9
        Label1.Text = "Pictures"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NoteNameLabel
        '
        NoteNameLabel.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bs_Categorys_Notes, "NoteName", True))
        NoteNameLabel.Dock = System.Windows.Forms.DockStyle.Top
        NoteNameLabel.Location = New System.Drawing.Point(0, 0)
        NoteNameLabel.Name = "NoteNameLabel"
        NoteNameLabel.Size = New System.Drawing.Size(402, 24)
        NoteNameLabel.TabIndex = 1
        NoteNameLabel.Text = "Note Name:"
        NoteNameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'lstb_Links
        '
        Me.lstb_Links.DataSource = Me.bs_Links
        Me.lstb_Links.DisplayMember = "LinkName"
        Me.lstb_Links.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstb_Links.FormattingEnabled = True
        Me.lstb_Links.IntegralHeight = False
        Me.lstb_Links.Location = New System.Drawing.Point(349, 35)
        Me.lstb_Links.Name = "lstb_Links"
        Me.lstb_Links.Size = New System.Drawing.Size(166, 421)
        Me.lstb_Links.TabIndex = 12
        Me.lstb_Links.TabStop = False
        Me.lstb_Links.ValueMember = "LinkID"
        '
        'bs_Links
        '
        Me.bs_Links.AllowNew = True
        Me.bs_Links.DataMember = "rel_Note_Link"
        Me.bs_Links.DataSource = Me.bs_Categorys_Notes
        '
        'lstb_Files
        '
        Me.lstb_Files.ContextMenuStrip = Me.cms_ShowInFolder
        Me.lstb_Files.DataSource = Me.bs_Files
        Me.lstb_Files.DisplayMember = "FileName"
        Me.lstb_Files.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstb_Files.FormattingEnabled = True
        Me.lstb_Files.IntegralHeight = False
        Me.lstb_Files.Location = New System.Drawing.Point(177, 35)
        Me.lstb_Files.Name = "lstb_Files"
        Me.lstb_Files.Size = New System.Drawing.Size(164, 421)
        Me.lstb_Files.TabIndex = 11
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
        'bs_Files
        '
        Me.bs_Files.AllowNew = True
        Me.bs_Files.DataMember = "rel_Note_File"
        Me.bs_Files.DataSource = Me.bs_Categorys_Notes
        '
        'pnl_NoteText
        '
        Me.pnl_NoteText.Controls.Add(Me.rtb_NoteText)
        Me.pnl_NoteText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_NoteText.Location = New System.Drawing.Point(5, 37)
        Me.pnl_NoteText.Name = "pnl_NoteText"
        Me.pnl_NoteText.Size = New System.Drawing.Size(402, 419)
        Me.pnl_NoteText.TabIndex = 8
        '
        'rtb_NoteText
        '
        Me.rtb_NoteText.BackColor = System.Drawing.Color.White
        Me.rtb_NoteText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtb_NoteText.ContextMenuStrip = Me.cms_CopyPaste
        Me.rtb_NoteText.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bs_Categorys_Notes, "NoteText", True))
        Me.rtb_NoteText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtb_NoteText.Location = New System.Drawing.Point(0, 0)
        Me.rtb_NoteText.Name = "rtb_NoteText"
        Me.rtb_NoteText.ReadOnly = True
        Me.rtb_NoteText.Size = New System.Drawing.Size(402, 419)
        Me.rtb_NoteText.TabIndex = 1
        Me.rtb_NoteText.Text = ""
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
        'pnl_Pictures
        '
        Me.pnl_Pictures.AutoScroll = True
        Me.pnl_Pictures.Controls.Add(Me.lstb_Pictures)
        Me.pnl_Pictures.Controls.Add(Me.PicturePathPathBoundPictureBox)
        Me.pnl_Pictures.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Pictures.Location = New System.Drawing.Point(5, 35)
        Me.pnl_Pictures.Name = "pnl_Pictures"
        Me.pnl_Pictures.Size = New System.Drawing.Size(164, 421)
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
        Me.lstb_Pictures.Size = New System.Drawing.Size(164, 294)
        Me.lstb_Pictures.TabIndex = 10
        Me.lstb_Pictures.TabStop = False
        Me.lstb_Pictures.ValueMember = "PictureID"
        '
        'bs_Pictures
        '
        Me.bs_Pictures.AllowNew = True
        Me.bs_Pictures.DataMember = "rel_Note_Pic"
        Me.bs_Pictures.DataSource = Me.bs_Categorys_Notes
        '
        'PicturePathPathBoundPictureBox
        '
        Me.PicturePathPathBoundPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.PicturePathPathBoundPictureBox.BorderColor = System.Drawing.Color.Black
        Me.PicturePathPathBoundPictureBox.CenteredImage = True
        Me.PicturePathPathBoundPictureBox.DataBindings.Add(New System.Windows.Forms.Binding("PicturePath", Me.bs_Pictures, "PicturePath", True))
        Me.PicturePathPathBoundPictureBox.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PicturePathPathBoundPictureBox.Location = New System.Drawing.Point(0, 294)
        Me.PicturePathPathBoundPictureBox.Name = "PicturePathPathBoundPictureBox"
        Me.PicturePathPathBoundPictureBox.Size = New System.Drawing.Size(164, 127)
        Me.PicturePathPathBoundPictureBox.TabIndex = 11
        '
        'tlp_Notes
        '
        Me.tlp_Notes.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Outset
        Me.tlp_Notes.ColumnCount = 1
        Me.tlp_Notes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp_Notes.Controls.Add(Me.pnl_NoteText, 0, 1)
        Me.tlp_Notes.Controls.Add(Me.pnl_NoteName, 0, 0)
        Me.tlp_Notes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp_Notes.Location = New System.Drawing.Point(0, 0)
        Me.tlp_Notes.Name = "tlp_Notes"
        Me.tlp_Notes.RowCount = 2
        Me.tlp_Notes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlp_Notes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp_Notes.Size = New System.Drawing.Size(412, 461)
        Me.tlp_Notes.TabIndex = 8
        '
        'pnl_NoteName
        '
        Me.pnl_NoteName.Controls.Add(NoteNameLabel)
        Me.pnl_NoteName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_NoteName.Location = New System.Drawing.Point(5, 5)
        Me.pnl_NoteName.Name = "pnl_NoteName"
        Me.pnl_NoteName.Size = New System.Drawing.Size(402, 24)
        Me.pnl_NoteName.TabIndex = 8
        '
        'tlp_additionals
        '
        Me.tlp_additionals.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Outset
        Me.tlp_additionals.ColumnCount = 3
        Me.tlp_additionals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlp_additionals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlp_additionals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlp_additionals.Controls.Add(Label1, 0, 0)
        Me.tlp_additionals.Controls.Add(Label2, 1, 0)
        Me.tlp_additionals.Controls.Add(Label3, 2, 0)
        Me.tlp_additionals.Controls.Add(Me.lstb_Files, 1, 1)
        Me.tlp_additionals.Controls.Add(Me.lstb_Links, 2, 1)
        Me.tlp_additionals.Controls.Add(Me.pnl_Pictures, 0, 1)
        Me.tlp_additionals.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp_additionals.Location = New System.Drawing.Point(0, 0)
        Me.tlp_additionals.Name = "tlp_additionals"
        Me.tlp_additionals.RowCount = 2
        Me.tlp_additionals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlp_additionals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp_additionals.Size = New System.Drawing.Size(520, 461)
        Me.tlp_additionals.TabIndex = 9
        '
        'sc_Detail
        '
        Me.sc_Detail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sc_Detail.Location = New System.Drawing.Point(0, 0)
        Me.sc_Detail.Name = "sc_Detail"
        '
        'sc_Detail.Panel1
        '
        Me.sc_Detail.Panel1.Controls.Add(Me.tlp_Notes)
        '
        'sc_Detail.Panel2
        '
        Me.sc_Detail.Panel2.Controls.Add(Me.tlp_additionals)
        Me.sc_Detail.Size = New System.Drawing.Size(934, 461)
        Me.sc_Detail.SplitterDistance = 412
        Me.sc_Detail.SplitterWidth = 2
        Me.sc_Detail.TabIndex = 10
        '
        'frm_DetailView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(934, 461)
        Me.Controls.Add(Me.sc_Detail)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(650, 400)
        Me.Name = "frm_DetailView"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Detail View"
        CType(Me.bs_Categorys_Notes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_HelpDeskNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bs_Links, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cms_ShowInFolder.ResumeLayout(False)
        CType(Me.bs_Files, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_NoteText.ResumeLayout(False)
        Me.cms_CopyPaste.ResumeLayout(False)
        Me.pnl_Pictures.ResumeLayout(False)
        CType(Me.bs_Pictures, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlp_Notes.ResumeLayout(False)
        Me.pnl_NoteName.ResumeLayout(False)
        Me.tlp_additionals.ResumeLayout(False)
        Me.tlp_additionals.PerformLayout()
        Me.sc_Detail.Panel1.ResumeLayout(False)
        Me.sc_Detail.Panel2.ResumeLayout(False)
        CType(Me.sc_Detail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sc_Detail.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstb_Links As ListBox
    Friend WithEvents bs_Links As BindingSource
    Friend WithEvents bs_Categorys_Notes As BindingSource
    Friend WithEvents Ds_HelpDeskNotes As HelpDesk_Notes_V1.ds_HelpDeskNotes
    Friend WithEvents lstb_Files As ListBox
    Friend WithEvents bs_Files As BindingSource
    Friend WithEvents pnl_NoteText As Panel
    Friend WithEvents rtb_NoteText As RichTextBox
    Friend WithEvents pnl_Pictures As Panel
    Friend WithEvents lstb_Pictures As ListBox
    Friend WithEvents bs_Pictures As BindingSource
    Friend WithEvents tlp_Notes As TableLayoutPanel
    Friend WithEvents pnl_NoteName As Panel
    Friend WithEvents cms_CopyPaste As ContextMenuStrip
    Friend WithEvents ctsmi_Copy As ToolStripMenuItem
    Friend WithEvents ctsmi_Paste As ToolStripMenuItem
    Friend WithEvents tlp_additionals As TableLayoutPanel
    Friend WithEvents sc_Detail As SplitContainer
    Friend WithEvents cms_ShowInFolder As ContextMenuStrip
    Friend WithEvents tsmi_ShowFolder As ToolStripMenuItem
    Friend WithEvents PicturePathPathBoundPictureBox As PathBoundPictureBox
End Class
