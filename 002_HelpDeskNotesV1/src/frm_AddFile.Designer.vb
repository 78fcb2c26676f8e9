<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_AddFile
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
        Dim FileNameLabel As System.Windows.Forms.Label
        Dim FilePathLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_AddFile))
        Me.ofd_Files = New System.Windows.Forms.OpenFileDialog()
        Me.Ds_HelpDeskNotes = New HelpDesk_Notes_V1.ds_HelpDeskNotes()
        Me.bs_Files = New System.Windows.Forms.BindingSource(Me.components)
        Me.txtb_FileName = New System.Windows.Forms.TextBox()
        Me.cms_CopyPaste = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctsmi_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctsmi_Paste = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtb_FilePath = New System.Windows.Forms.TextBox()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.btn_Browse = New System.Windows.Forms.Button()
        FileNameLabel = New System.Windows.Forms.Label()
        FilePathLabel = New System.Windows.Forms.Label()
        CType(Me.Ds_HelpDeskNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bs_Files, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cms_CopyPaste.SuspendLayout()
        Me.SuspendLayout()
        '
        'FileNameLabel
        '
        FileNameLabel.AutoSize = True
        FileNameLabel.Location = New System.Drawing.Point(4, 5)
        FileNameLabel.Name = "FileNameLabel"
        FileNameLabel.Size = New System.Drawing.Size(57, 13)
        FileNameLabel.TabIndex = 1
        FileNameLabel.Text = "File Name:"
        '
        'FilePathLabel
        '
        FilePathLabel.AutoSize = True
        FilePathLabel.Location = New System.Drawing.Point(10, 28)
        FilePathLabel.Name = "FilePathLabel"
        FilePathLabel.Size = New System.Drawing.Size(51, 13)
        FilePathLabel.TabIndex = 3
        FilePathLabel.Text = "File Path:"
        '
        'ofd_Files
        '
        Me.ofd_Files.FileName = "Choose a File"
        '
        'Ds_HelpDeskNotes
        '
        Me.Ds_HelpDeskNotes.DataSetName = "ds_HelpDeskNotes"
        Me.Ds_HelpDeskNotes.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'bs_Files
        '
        Me.bs_Files.DataMember = "dt_Files"
        Me.bs_Files.DataSource = Me.Ds_HelpDeskNotes
        '
        'txtb_FileName
        '
        Me.txtb_FileName.AllowDrop = True
        Me.txtb_FileName.ContextMenuStrip = Me.cms_CopyPaste
        Me.txtb_FileName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bs_Files, "FileName", True))
        Me.txtb_FileName.Location = New System.Drawing.Point(67, 2)
        Me.txtb_FileName.Name = "txtb_FileName"
        Me.txtb_FileName.Size = New System.Drawing.Size(222, 20)
        Me.txtb_FileName.TabIndex = 2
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
        'txtb_FilePath
        '
        Me.txtb_FilePath.AllowDrop = True
        Me.txtb_FilePath.ContextMenuStrip = Me.cms_CopyPaste
        Me.txtb_FilePath.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bs_Files, "FilePath", True))
        Me.txtb_FilePath.Location = New System.Drawing.Point(67, 25)
        Me.txtb_FilePath.Name = "txtb_FilePath"
        Me.txtb_FilePath.Size = New System.Drawing.Size(222, 20)
        Me.txtb_FilePath.TabIndex = 4
        '
        'btn_Cancel
        '
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Location = New System.Drawing.Point(131, 49)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(58, 23)
        Me.btn_Cancel.TabIndex = 6
        Me.btn_Cancel.TabStop = False
        Me.btn_Cancel.Text = "Cancel"
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'btn_Save
        '
        Me.btn_Save.Enabled = False
        Me.btn_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save.Location = New System.Drawing.Point(67, 49)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(58, 23)
        Me.btn_Save.TabIndex = 5
        Me.btn_Save.TabStop = False
        Me.btn_Save.Text = "Save"
        Me.btn_Save.UseVisualStyleBackColor = True
        '
        'btn_Browse
        '
        Me.btn_Browse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Browse.Location = New System.Drawing.Point(231, 49)
        Me.btn_Browse.Name = "btn_Browse"
        Me.btn_Browse.Size = New System.Drawing.Size(58, 23)
        Me.btn_Browse.TabIndex = 7
        Me.btn_Browse.TabStop = False
        Me.btn_Browse.Text = "Browse"
        Me.btn_Browse.UseVisualStyleBackColor = True
        '
        'frm_AddFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(294, 78)
        Me.Controls.Add(Me.btn_Browse)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Save)
        Me.Controls.Add(FilePathLabel)
        Me.Controls.Add(Me.txtb_FilePath)
        Me.Controls.Add(FileNameLabel)
        Me.Controls.Add(Me.txtb_FileName)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_AddFile"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add a File"
        CType(Me.Ds_HelpDeskNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bs_Files, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cms_CopyPaste.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ofd_Files As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Ds_HelpDeskNotes As HelpDesk_Notes_V1.ds_HelpDeskNotes
    Friend WithEvents bs_Files As System.Windows.Forms.BindingSource
    Friend WithEvents txtb_FileName As System.Windows.Forms.TextBox
    Friend WithEvents txtb_FilePath As System.Windows.Forms.TextBox
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents btn_Browse As System.Windows.Forms.Button
    Friend WithEvents cms_CopyPaste As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctsmi_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctsmi_Paste As System.Windows.Forms.ToolStripMenuItem
End Class
