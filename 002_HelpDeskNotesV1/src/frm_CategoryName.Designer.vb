<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CategoryName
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
        Dim CategoryNameLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_CategoryName))
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.Ds_HelpDeskNotes = New HelpDesk_Notes_V1.ds_HelpDeskNotes()
        Me.bs_Categorys = New System.Windows.Forms.BindingSource(Me.components)
        Me.txtb_CategoryName = New System.Windows.Forms.TextBox()
        Me.cms_CopyPaste = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctsmi_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctsmi_Paste = New System.Windows.Forms.ToolStripMenuItem()
        CategoryNameLabel = New System.Windows.Forms.Label()
        CType(Me.Ds_HelpDeskNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bs_Categorys, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cms_CopyPaste.SuspendLayout()
        Me.SuspendLayout()
        '
        'CategoryNameLabel
        '
        CategoryNameLabel.AutoSize = True
        CategoryNameLabel.Location = New System.Drawing.Point(3, 6)
        CategoryNameLabel.Name = "CategoryNameLabel"
        CategoryNameLabel.Size = New System.Drawing.Size(83, 13)
        CategoryNameLabel.TabIndex = 7
        CategoryNameLabel.Text = "Category Name:"
        '
        'btn_Cancel
        '
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Location = New System.Drawing.Point(180, 26)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.btn_Cancel.TabIndex = 2
        Me.btn_Cancel.Text = "Cancel"
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'btn_Save
        '
        Me.btn_Save.Enabled = False
        Me.btn_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save.Location = New System.Drawing.Point(99, 26)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(75, 23)
        Me.btn_Save.TabIndex = 1
        Me.btn_Save.Text = "Save"
        Me.btn_Save.UseVisualStyleBackColor = True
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
        'txtb_CategoryName
        '
        Me.txtb_CategoryName.ContextMenuStrip = Me.cms_CopyPaste
        Me.txtb_CategoryName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bs_Categorys, "CategoryName", True))
        Me.txtb_CategoryName.Location = New System.Drawing.Point(86, 3)
        Me.txtb_CategoryName.Name = "txtb_CategoryName"
        Me.txtb_CategoryName.Size = New System.Drawing.Size(169, 20)
        Me.txtb_CategoryName.TabIndex = 0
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
        'frm_CategoryName
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(258, 53)
        Me.Controls.Add(CategoryNameLabel)
        Me.Controls.Add(Me.txtb_CategoryName)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Save)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_CategoryName"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Category"
        CType(Me.Ds_HelpDeskNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bs_Categorys, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cms_CopyPaste.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents Ds_HelpDeskNotes As HelpDesk_Notes_V1.ds_HelpDeskNotes
    Friend WithEvents bs_Categorys As System.Windows.Forms.BindingSource
    Friend WithEvents txtb_CategoryName As System.Windows.Forms.TextBox
    Friend WithEvents cms_CopyPaste As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctsmi_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctsmi_Paste As System.Windows.Forms.ToolStripMenuItem
End Class
