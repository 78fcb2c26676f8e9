<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_AddLink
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
        Dim LinkNameLabel As System.Windows.Forms.Label
        Dim LinkURLLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_AddLink))
        Me.Ds_HelpDeskNotes = New HelpDesk_Notes_V1.ds_HelpDeskNotes()
        Me.bs_Links = New System.Windows.Forms.BindingSource(Me.components)
        Me.LinkNameTextBox = New System.Windows.Forms.TextBox()
        Me.cms_CopyPaste = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctsmi_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctsmi_Paste = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinkURLTextBox = New System.Windows.Forms.TextBox()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        LinkNameLabel = New System.Windows.Forms.Label()
        LinkURLLabel = New System.Windows.Forms.Label()
        CType(Me.Ds_HelpDeskNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bs_Links, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cms_CopyPaste.SuspendLayout()
        Me.SuspendLayout()
        '
        'LinkNameLabel
        '
        LinkNameLabel.AutoSize = True
        LinkNameLabel.Location = New System.Drawing.Point(2, 6)
        LinkNameLabel.Name = "LinkNameLabel"
        LinkNameLabel.Size = New System.Drawing.Size(61, 13)
        LinkNameLabel.TabIndex = 1
        LinkNameLabel.Text = "Link Name:"
        '
        'LinkURLLabel
        '
        LinkURLLabel.AutoSize = True
        LinkURLLabel.Location = New System.Drawing.Point(8, 29)
        LinkURLLabel.Name = "LinkURLLabel"
        LinkURLLabel.Size = New System.Drawing.Size(55, 13)
        LinkURLLabel.TabIndex = 3
        LinkURLLabel.Text = "Link URL:"
        '
        'Ds_HelpDeskNotes
        '
        Me.Ds_HelpDeskNotes.DataSetName = "ds_HelpDeskNotes"
        Me.Ds_HelpDeskNotes.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'bs_Links
        '
        Me.bs_Links.DataMember = "dt_Links"
        Me.bs_Links.DataSource = Me.Ds_HelpDeskNotes
        '
        'LinkNameTextBox
        '
        Me.LinkNameTextBox.ContextMenuStrip = Me.cms_CopyPaste
        Me.LinkNameTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bs_Links, "LinkName", True))
        Me.LinkNameTextBox.Location = New System.Drawing.Point(64, 3)
        Me.LinkNameTextBox.Name = "LinkNameTextBox"
        Me.LinkNameTextBox.Size = New System.Drawing.Size(253, 20)
        Me.LinkNameTextBox.TabIndex = 2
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
        'LinkURLTextBox
        '
        Me.LinkURLTextBox.ContextMenuStrip = Me.cms_CopyPaste
        Me.LinkURLTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bs_Links, "LinkURL", True))
        Me.LinkURLTextBox.Location = New System.Drawing.Point(64, 26)
        Me.LinkURLTextBox.Name = "LinkURLTextBox"
        Me.LinkURLTextBox.Size = New System.Drawing.Size(253, 20)
        Me.LinkURLTextBox.TabIndex = 4
        '
        'btn_Cancel
        '
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Location = New System.Drawing.Point(206, 50)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(111, 23)
        Me.btn_Cancel.TabIndex = 6
        Me.btn_Cancel.TabStop = False
        Me.btn_Cancel.Text = "Cancel"
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'btn_Save
        '
        Me.btn_Save.Enabled = False
        Me.btn_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save.Location = New System.Drawing.Point(89, 50)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(111, 23)
        Me.btn_Save.TabIndex = 5
        Me.btn_Save.TabStop = False
        Me.btn_Save.Text = "Save"
        Me.btn_Save.UseVisualStyleBackColor = True
        '
        'frm_AddLink
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(320, 76)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Save)
        Me.Controls.Add(LinkURLLabel)
        Me.Controls.Add(Me.LinkURLTextBox)
        Me.Controls.Add(LinkNameLabel)
        Me.Controls.Add(Me.LinkNameTextBox)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_AddLink"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Link"
        CType(Me.Ds_HelpDeskNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bs_Links, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cms_CopyPaste.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Ds_HelpDeskNotes As HelpDesk_Notes_V1.ds_HelpDeskNotes
    Friend WithEvents bs_Links As System.Windows.Forms.BindingSource
    Friend WithEvents LinkNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LinkURLTextBox As System.Windows.Forms.TextBox
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents cms_CopyPaste As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctsmi_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctsmi_Paste As System.Windows.Forms.ToolStripMenuItem
End Class
