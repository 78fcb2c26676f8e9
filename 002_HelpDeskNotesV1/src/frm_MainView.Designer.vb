<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_MainView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_MainView))
        Me.pic_Header = New System.Windows.Forms.PictureBox()
        Me.ms_Menu = New System.Windows.Forms.MenuStrip()
        Me.tsmi_Further = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Change_Path = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_AllowEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_RefreshDB = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Notepad = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Edit_Entrys = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Category = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Add_Category = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Edit_Category = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_DeleteCategory = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Note = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Add_Note = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Edit_Note = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Delete_Note = New System.Windows.Forms.ToolStripMenuItem()
        Me.Ds_HelpDeskNotes = New HelpDesk_Notes_V1.ds_HelpDeskNotes()
        Me.bs_Categorys = New System.Windows.Forms.BindingSource(Me.components)
        Me.lstb_Categorys = New System.Windows.Forms.ListBox()
        Me.bs_Categorys_Notes = New System.Windows.Forms.BindingSource(Me.components)
        Me.lstb_Categorys_Notes = New System.Windows.Forms.ListBox()
        Me.tlp_Controls = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnl_NoteFilter = New System.Windows.Forms.Panel()
        Me.txtb_NoteFilter = New System.Windows.Forms.TextBox()
        Me.cms_CopyPaste = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctsmi_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctsmi_Paste = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_NoteFilter = New System.Windows.Forms.Label()
        Me.pnl_CategoryFilter = New System.Windows.Forms.Panel()
        Me.txtb_CategoryFilter = New System.Windows.Forms.TextBox()
        Me.lbl_CategoryFilter = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tlp_Note = New System.Windows.Forms.TableLayoutPanel()
        Me.lbl_NoteName = New System.Windows.Forms.Label()
        Me.rtb_NoteText = New System.Windows.Forms.RichTextBox()
        Me.pnl_DetailViewButton = New System.Windows.Forms.Panel()
        Me.btn_DetailView = New System.Windows.Forms.Button()
        Me.scMain = New System.Windows.Forms.SplitContainer()
        CType(Me.pic_Header, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ms_Menu.SuspendLayout()
        CType(Me.Ds_HelpDeskNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bs_Categorys, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bs_Categorys_Notes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlp_Controls.SuspendLayout()
        Me.pnl_NoteFilter.SuspendLayout()
        Me.cms_CopyPaste.SuspendLayout()
        Me.pnl_CategoryFilter.SuspendLayout()
        Me.tlp_Note.SuspendLayout()
        Me.pnl_DetailViewButton.SuspendLayout()
        CType(Me.scMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scMain.Panel1.SuspendLayout()
        Me.scMain.Panel2.SuspendLayout()
        Me.scMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pic_Header
        '
        Me.pic_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pic_Header.Image = CType(resources.GetObject("pic_Header.Image"), System.Drawing.Image)
        Me.pic_Header.Location = New System.Drawing.Point(0, 0)
        Me.pic_Header.Name = "pic_Header"
        Me.pic_Header.Size = New System.Drawing.Size(884, 60)
        Me.pic_Header.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Header.TabIndex = 3
        Me.pic_Header.TabStop = False
        '
        'ms_Menu
        '
        Me.ms_Menu.BackgroundImage = Global.HelpDesk_Notes_V1.My.Resources.Resources.NewMenuBG
        Me.ms_Menu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ms_Menu.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ms_Menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_Further, Me.tsmi_Edit_Entrys})
        Me.ms_Menu.Location = New System.Drawing.Point(0, 60)
        Me.ms_Menu.Name = "ms_Menu"
        Me.ms_Menu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ms_Menu.Size = New System.Drawing.Size(884, 24)
        Me.ms_Menu.TabIndex = 4
        Me.ms_Menu.Text = "Menu"
        '
        'tsmi_Further
        '
        Me.tsmi_Further.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.tsmi_Further.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_Change_Path, Me.tsmi_AllowEdit, Me.tsmi_RefreshDB, Me.tsmi_Notepad})
        Me.tsmi_Further.ForeColor = System.Drawing.Color.Black
        Me.tsmi_Further.Name = "tsmi_Further"
        Me.tsmi_Further.Size = New System.Drawing.Size(47, 20)
        Me.tsmi_Further.Text = "More"
        '
        'tsmi_Change_Path
        '
        Me.tsmi_Change_Path.BackgroundImage = CType(resources.GetObject("tsmi_Change_Path.BackgroundImage"), System.Drawing.Image)
        Me.tsmi_Change_Path.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsmi_Change_Path.ForeColor = System.Drawing.Color.Black
        Me.tsmi_Change_Path.Name = "tsmi_Change_Path"
        Me.tsmi_Change_Path.Size = New System.Drawing.Size(165, 22)
        Me.tsmi_Change_Path.Text = "Change Path"
        '
        'tsmi_AllowEdit
        '
        Me.tsmi_AllowEdit.BackgroundImage = CType(resources.GetObject("tsmi_AllowEdit.BackgroundImage"), System.Drawing.Image)
        Me.tsmi_AllowEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsmi_AllowEdit.ForeColor = System.Drawing.Color.Black
        Me.tsmi_AllowEdit.Name = "tsmi_AllowEdit"
        Me.tsmi_AllowEdit.Size = New System.Drawing.Size(165, 22)
        Me.tsmi_AllowEdit.Text = "Allow Edit"
        '
        'tsmi_RefreshDB
        '
        Me.tsmi_RefreshDB.BackgroundImage = CType(resources.GetObject("tsmi_RefreshDB.BackgroundImage"), System.Drawing.Image)
        Me.tsmi_RefreshDB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsmi_RefreshDB.ForeColor = System.Drawing.Color.Black
        Me.tsmi_RefreshDB.Name = "tsmi_RefreshDB"
        Me.tsmi_RefreshDB.Size = New System.Drawing.Size(165, 22)
        Me.tsmi_RefreshDB.Text = "Refresh DataBase"
        '
        'tsmi_Notepad
        '
        Me.tsmi_Notepad.BackgroundImage = Global.HelpDesk_Notes_V1.My.Resources.Resources.NewMenuBG
        Me.tsmi_Notepad.Name = "tsmi_Notepad"
        Me.tsmi_Notepad.Size = New System.Drawing.Size(165, 22)
        Me.tsmi_Notepad.Text = "Notepad"
        '
        'tsmi_Edit_Entrys
        '
        Me.tsmi_Edit_Entrys.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_Category, Me.tsmi_Note})
        Me.tsmi_Edit_Entrys.Name = "tsmi_Edit_Entrys"
        Me.tsmi_Edit_Entrys.Size = New System.Drawing.Size(74, 20)
        Me.tsmi_Edit_Entrys.Text = "Edit Entrys"
        Me.tsmi_Edit_Entrys.Visible = False
        '
        'tsmi_Category
        '
        Me.tsmi_Category.BackgroundImage = CType(resources.GetObject("tsmi_Category.BackgroundImage"), System.Drawing.Image)
        Me.tsmi_Category.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsmi_Category.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_Add_Category, Me.tsmi_Edit_Category, Me.tsmi_DeleteCategory})
        Me.tsmi_Category.Name = "tsmi_Category"
        Me.tsmi_Category.Size = New System.Drawing.Size(121, 22)
        Me.tsmi_Category.Text = "Category"
        '
        'tsmi_Add_Category
        '
        Me.tsmi_Add_Category.BackgroundImage = CType(resources.GetObject("tsmi_Add_Category.BackgroundImage"), System.Drawing.Image)
        Me.tsmi_Add_Category.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsmi_Add_Category.ForeColor = System.Drawing.Color.Black
        Me.tsmi_Add_Category.Name = "tsmi_Add_Category"
        Me.tsmi_Add_Category.Size = New System.Drawing.Size(154, 22)
        Me.tsmi_Add_Category.Text = "Add"
        '
        'tsmi_Edit_Category
        '
        Me.tsmi_Edit_Category.BackgroundImage = CType(resources.GetObject("tsmi_Edit_Category.BackgroundImage"), System.Drawing.Image)
        Me.tsmi_Edit_Category.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsmi_Edit_Category.ForeColor = System.Drawing.Color.Black
        Me.tsmi_Edit_Category.Name = "tsmi_Edit_Category"
        Me.tsmi_Edit_Category.Size = New System.Drawing.Size(154, 22)
        Me.tsmi_Edit_Category.Text = "Edit"
        '
        'tsmi_DeleteCategory
        '
        Me.tsmi_DeleteCategory.BackgroundImage = CType(resources.GetObject("tsmi_DeleteCategory.BackgroundImage"), System.Drawing.Image)
        Me.tsmi_DeleteCategory.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsmi_DeleteCategory.ForeColor = System.Drawing.Color.Black
        Me.tsmi_DeleteCategory.Name = "tsmi_DeleteCategory"
        Me.tsmi_DeleteCategory.Size = New System.Drawing.Size(154, 22)
        Me.tsmi_DeleteCategory.Text = "Delete selected"
        '
        'tsmi_Note
        '
        Me.tsmi_Note.BackgroundImage = CType(resources.GetObject("tsmi_Note.BackgroundImage"), System.Drawing.Image)
        Me.tsmi_Note.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsmi_Note.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_Add_Note, Me.tsmi_Edit_Note, Me.tsmi_Delete_Note})
        Me.tsmi_Note.Name = "tsmi_Note"
        Me.tsmi_Note.Size = New System.Drawing.Size(121, 22)
        Me.tsmi_Note.Text = "Note"
        '
        'tsmi_Add_Note
        '
        Me.tsmi_Add_Note.BackgroundImage = CType(resources.GetObject("tsmi_Add_Note.BackgroundImage"), System.Drawing.Image)
        Me.tsmi_Add_Note.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsmi_Add_Note.Name = "tsmi_Add_Note"
        Me.tsmi_Add_Note.Size = New System.Drawing.Size(206, 22)
        Me.tsmi_Add_Note.Text = "Add to selected Category"
        '
        'tsmi_Edit_Note
        '
        Me.tsmi_Edit_Note.BackgroundImage = CType(resources.GetObject("tsmi_Edit_Note.BackgroundImage"), System.Drawing.Image)
        Me.tsmi_Edit_Note.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsmi_Edit_Note.Name = "tsmi_Edit_Note"
        Me.tsmi_Edit_Note.Size = New System.Drawing.Size(206, 22)
        Me.tsmi_Edit_Note.Text = "Edit"
        '
        'tsmi_Delete_Note
        '
        Me.tsmi_Delete_Note.BackgroundImage = CType(resources.GetObject("tsmi_Delete_Note.BackgroundImage"), System.Drawing.Image)
        Me.tsmi_Delete_Note.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsmi_Delete_Note.Name = "tsmi_Delete_Note"
        Me.tsmi_Delete_Note.Size = New System.Drawing.Size(206, 22)
        Me.tsmi_Delete_Note.Text = "Delete Selected"
        '
        'Ds_HelpDeskNotes
        '
        Me.Ds_HelpDeskNotes.DataSetName = "ds_HelpDeskNotes"
        Me.Ds_HelpDeskNotes.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'bs_Categorys
        '
        Me.bs_Categorys.DataMember = "dt_Categorys"
        Me.bs_Categorys.DataSource = Me.Ds_HelpDeskNotes
        '
        'lstb_Categorys
        '
        Me.lstb_Categorys.DataSource = Me.bs_Categorys
        Me.lstb_Categorys.DisplayMember = "CategoryName"
        Me.lstb_Categorys.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstb_Categorys.FormattingEnabled = True
        Me.lstb_Categorys.IntegralHeight = False
        Me.lstb_Categorys.Location = New System.Drawing.Point(5, 27)
        Me.lstb_Categorys.Name = "lstb_Categorys"
        Me.lstb_Categorys.Size = New System.Drawing.Size(138, 313)
        Me.lstb_Categorys.TabIndex = 5
        Me.lstb_Categorys.ValueMember = "CategoryID"
        '
        'bs_Categorys_Notes
        '
        Me.bs_Categorys_Notes.DataMember = "rel_Cat_Note"
        Me.bs_Categorys_Notes.DataSource = Me.bs_Categorys
        '
        'lstb_Categorys_Notes
        '
        Me.lstb_Categorys_Notes.DataSource = Me.bs_Categorys_Notes
        Me.lstb_Categorys_Notes.DisplayMember = "NoteName"
        Me.lstb_Categorys_Notes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstb_Categorys_Notes.FormattingEnabled = True
        Me.lstb_Categorys_Notes.IntegralHeight = False
        Me.lstb_Categorys_Notes.Location = New System.Drawing.Point(151, 27)
        Me.lstb_Categorys_Notes.Name = "lstb_Categorys_Notes"
        Me.lstb_Categorys_Notes.Size = New System.Drawing.Size(138, 313)
        Me.lstb_Categorys_Notes.TabIndex = 5
        Me.lstb_Categorys_Notes.ValueMember = "NoteID"
        '
        'tlp_Controls
        '
        Me.tlp_Controls.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Outset
        Me.tlp_Controls.ColumnCount = 2
        Me.tlp_Controls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlp_Controls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlp_Controls.Controls.Add(Me.Label2, 1, 0)
        Me.tlp_Controls.Controls.Add(Me.pnl_NoteFilter, 1, 2)
        Me.tlp_Controls.Controls.Add(Me.pnl_CategoryFilter, 0, 2)
        Me.tlp_Controls.Controls.Add(Me.lstb_Categorys, 0, 1)
        Me.tlp_Controls.Controls.Add(Me.lstb_Categorys_Notes, 1, 1)
        Me.tlp_Controls.Controls.Add(Me.Label1, 0, 0)
        Me.tlp_Controls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp_Controls.Location = New System.Drawing.Point(0, 0)
        Me.tlp_Controls.Name = "tlp_Controls"
        Me.tlp_Controls.RowCount = 3
        Me.tlp_Controls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlp_Controls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp_Controls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlp_Controls.Size = New System.Drawing.Size(294, 377)
        Me.tlp_Controls.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(151, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(138, 20)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Notes"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl_NoteFilter
        '
        Me.pnl_NoteFilter.Controls.Add(Me.txtb_NoteFilter)
        Me.pnl_NoteFilter.Controls.Add(Me.lbl_NoteFilter)
        Me.pnl_NoteFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_NoteFilter.Location = New System.Drawing.Point(151, 348)
        Me.pnl_NoteFilter.Name = "pnl_NoteFilter"
        Me.pnl_NoteFilter.Size = New System.Drawing.Size(138, 24)
        Me.pnl_NoteFilter.TabIndex = 10
        '
        'txtb_NoteFilter
        '
        Me.txtb_NoteFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtb_NoteFilter.ContextMenuStrip = Me.cms_CopyPaste
        Me.txtb_NoteFilter.Location = New System.Drawing.Point(31, 3)
        Me.txtb_NoteFilter.Name = "txtb_NoteFilter"
        Me.txtb_NoteFilter.Size = New System.Drawing.Size(107, 20)
        Me.txtb_NoteFilter.TabIndex = 7
        Me.txtb_NoteFilter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'lbl_NoteFilter
        '
        Me.lbl_NoteFilter.Location = New System.Drawing.Point(-1, 1)
        Me.lbl_NoteFilter.Name = "lbl_NoteFilter"
        Me.lbl_NoteFilter.Size = New System.Drawing.Size(33, 23)
        Me.lbl_NoteFilter.TabIndex = 8
        Me.lbl_NoteFilter.Text = "Filter:"
        Me.lbl_NoteFilter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl_CategoryFilter
        '
        Me.pnl_CategoryFilter.Controls.Add(Me.txtb_CategoryFilter)
        Me.pnl_CategoryFilter.Controls.Add(Me.lbl_CategoryFilter)
        Me.pnl_CategoryFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_CategoryFilter.Location = New System.Drawing.Point(5, 348)
        Me.pnl_CategoryFilter.Name = "pnl_CategoryFilter"
        Me.pnl_CategoryFilter.Size = New System.Drawing.Size(138, 24)
        Me.pnl_CategoryFilter.TabIndex = 9
        '
        'txtb_CategoryFilter
        '
        Me.txtb_CategoryFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtb_CategoryFilter.ContextMenuStrip = Me.cms_CopyPaste
        Me.txtb_CategoryFilter.Location = New System.Drawing.Point(31, 3)
        Me.txtb_CategoryFilter.Name = "txtb_CategoryFilter"
        Me.txtb_CategoryFilter.Size = New System.Drawing.Size(107, 20)
        Me.txtb_CategoryFilter.TabIndex = 7
        Me.txtb_CategoryFilter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_CategoryFilter
        '
        Me.lbl_CategoryFilter.Location = New System.Drawing.Point(-1, 1)
        Me.lbl_CategoryFilter.Name = "lbl_CategoryFilter"
        Me.lbl_CategoryFilter.Size = New System.Drawing.Size(33, 23)
        Me.lbl_CategoryFilter.TabIndex = 8
        Me.lbl_CategoryFilter.Text = "Filter:"
        Me.lbl_CategoryFilter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(5, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(138, 20)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Categorys"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tlp_Note
        '
        Me.tlp_Note.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Outset
        Me.tlp_Note.ColumnCount = 1
        Me.tlp_Note.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp_Note.Controls.Add(Me.lbl_NoteName, 0, 0)
        Me.tlp_Note.Controls.Add(Me.rtb_NoteText, 0, 1)
        Me.tlp_Note.Controls.Add(Me.pnl_DetailViewButton, 0, 2)
        Me.tlp_Note.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp_Note.Location = New System.Drawing.Point(0, 0)
        Me.tlp_Note.Name = "tlp_Note"
        Me.tlp_Note.RowCount = 3
        Me.tlp_Note.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tlp_Note.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp_Note.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlp_Note.Size = New System.Drawing.Size(588, 377)
        Me.tlp_Note.TabIndex = 7
        '
        'lbl_NoteName
        '
        Me.lbl_NoteName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bs_Categorys_Notes, "NoteName", True))
        Me.lbl_NoteName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_NoteName.Location = New System.Drawing.Point(5, 2)
        Me.lbl_NoteName.Name = "lbl_NoteName"
        Me.lbl_NoteName.Size = New System.Drawing.Size(578, 24)
        Me.lbl_NoteName.TabIndex = 1
        Me.lbl_NoteName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rtb_NoteText
        '
        Me.rtb_NoteText.BackColor = System.Drawing.Color.White
        Me.rtb_NoteText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtb_NoteText.ContextMenuStrip = Me.cms_CopyPaste
        Me.rtb_NoteText.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bs_Categorys_Notes, "NoteText", True))
        Me.rtb_NoteText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtb_NoteText.Location = New System.Drawing.Point(5, 31)
        Me.rtb_NoteText.Name = "rtb_NoteText"
        Me.rtb_NoteText.ReadOnly = True
        Me.rtb_NoteText.Size = New System.Drawing.Size(578, 309)
        Me.rtb_NoteText.TabIndex = 2
        Me.rtb_NoteText.Text = ""
        '
        'pnl_DetailViewButton
        '
        Me.pnl_DetailViewButton.Controls.Add(Me.btn_DetailView)
        Me.pnl_DetailViewButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_DetailViewButton.Location = New System.Drawing.Point(5, 348)
        Me.pnl_DetailViewButton.Name = "pnl_DetailViewButton"
        Me.pnl_DetailViewButton.Size = New System.Drawing.Size(578, 24)
        Me.pnl_DetailViewButton.TabIndex = 3
        '
        'btn_DetailView
        '
        Me.btn_DetailView.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.btn_DetailView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_DetailView.Location = New System.Drawing.Point(238, 1)
        Me.btn_DetailView.Name = "btn_DetailView"
        Me.btn_DetailView.Size = New System.Drawing.Size(102, 23)
        Me.btn_DetailView.TabIndex = 3
        Me.btn_DetailView.Text = "Detail View"
        Me.btn_DetailView.UseVisualStyleBackColor = True
        '
        'scMain
        '
        Me.scMain.BackColor = System.Drawing.Color.White
        Me.scMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scMain.Location = New System.Drawing.Point(0, 84)
        Me.scMain.Name = "scMain"
        '
        'scMain.Panel1
        '
        Me.scMain.Panel1.Controls.Add(Me.tlp_Controls)
        '
        'scMain.Panel2
        '
        Me.scMain.Panel2.Controls.Add(Me.tlp_Note)
        Me.scMain.Size = New System.Drawing.Size(884, 377)
        Me.scMain.SplitterDistance = 294
        Me.scMain.SplitterWidth = 2
        Me.scMain.TabIndex = 8
        '
        'frm_MainView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(884, 461)
        Me.Controls.Add(Me.scMain)
        Me.Controls.Add(Me.ms_Menu)
        Me.Controls.Add(Me.pic_Header)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.ms_Menu
        Me.MinimumSize = New System.Drawing.Size(600, 300)
        Me.Name = "frm_MainView"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "HelpDesk Notes V1.9.4"
        CType(Me.pic_Header, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ms_Menu.ResumeLayout(False)
        Me.ms_Menu.PerformLayout()
        CType(Me.Ds_HelpDeskNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bs_Categorys, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bs_Categorys_Notes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlp_Controls.ResumeLayout(False)
        Me.tlp_Controls.PerformLayout()
        Me.pnl_NoteFilter.ResumeLayout(False)
        Me.pnl_NoteFilter.PerformLayout()
        Me.cms_CopyPaste.ResumeLayout(False)
        Me.pnl_CategoryFilter.ResumeLayout(False)
        Me.pnl_CategoryFilter.PerformLayout()
        Me.tlp_Note.ResumeLayout(False)
        Me.pnl_DetailViewButton.ResumeLayout(False)
        Me.scMain.Panel1.ResumeLayout(False)
        Me.scMain.Panel2.ResumeLayout(False)
        CType(Me.scMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scMain.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pic_Header As System.Windows.Forms.PictureBox
    Friend WithEvents ms_Menu As System.Windows.Forms.MenuStrip
    Friend WithEvents tsmi_Further As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ds_HelpDeskNotes As HelpDesk_Notes_V1.ds_HelpDeskNotes
    Friend WithEvents bs_Categorys As System.Windows.Forms.BindingSource
    Friend WithEvents lstb_Categorys As System.Windows.Forms.ListBox
    Friend WithEvents bs_Categorys_Notes As System.Windows.Forms.BindingSource
    Friend WithEvents lstb_Categorys_Notes As System.Windows.Forms.ListBox
    Friend WithEvents tlp_Controls As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnl_CategoryFilter As System.Windows.Forms.Panel
    Friend WithEvents txtb_CategoryFilter As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CategoryFilter As System.Windows.Forms.Label
    Friend WithEvents pnl_NoteFilter As System.Windows.Forms.Panel
    Friend WithEvents txtb_NoteFilter As System.Windows.Forms.TextBox
    Friend WithEvents lbl_NoteFilter As System.Windows.Forms.Label
    Friend WithEvents tsmi_Edit_Entrys As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_Change_Path As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlp_Note As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbl_NoteName As System.Windows.Forms.Label
    Friend WithEvents rtb_NoteText As System.Windows.Forms.RichTextBox
    Friend WithEvents pnl_DetailViewButton As System.Windows.Forms.Panel
    Friend WithEvents btn_DetailView As System.Windows.Forms.Button
    Friend WithEvents tsmi_Category As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_Add_Category As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_Edit_Category As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_DeleteCategory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_Note As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_Add_Note As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_Edit_Note As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_Delete_Note As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_AllowEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_RefreshDB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cms_CopyPaste As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctsmi_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctsmi_Paste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents scMain As SplitContainer
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents tsmi_Notepad As System.Windows.Forms.ToolStripMenuItem

End Class
