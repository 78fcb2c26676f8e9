<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PicView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PicView))
        Me.bs_Pictures = New System.Windows.Forms.BindingSource(Me.components)
        Me.Ds_HelpDeskNotes = New HelpDesk_Notes_V1.ds_HelpDeskNotes()
        Me.PicturePathPathBoundPictureBox = New HelpDesk_Notes_V1.PathBoundPictureBox()
        Me.cms_ShowInFolder = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmi_ShowFolder = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.bs_Pictures, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_HelpDeskNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cms_ShowInFolder.SuspendLayout()
        Me.SuspendLayout()
        '
        'bs_Pictures
        '
        Me.bs_Pictures.DataMember = "dt_Pictures"
        Me.bs_Pictures.DataSource = Me.Ds_HelpDeskNotes
        '
        'Ds_HelpDeskNotes
        '
        Me.Ds_HelpDeskNotes.DataSetName = "ds_HelpDeskNotes"
        Me.Ds_HelpDeskNotes.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'PicturePathPathBoundPictureBox
        '
        Me.PicturePathPathBoundPictureBox.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.PicturePathPathBoundPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.PicturePathPathBoundPictureBox.BorderColor = System.Drawing.Color.Black
        Me.PicturePathPathBoundPictureBox.CenteredImage = True
        Me.PicturePathPathBoundPictureBox.ContextMenuStrip = Me.cms_ShowInFolder
        Me.PicturePathPathBoundPictureBox.DataBindings.Add(New System.Windows.Forms.Binding("PicturePath", Me.bs_Pictures, "PicturePath", True))
        Me.PicturePathPathBoundPictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicturePathPathBoundPictureBox.Location = New System.Drawing.Point(0, 0)
        Me.PicturePathPathBoundPictureBox.Name = "PicturePathPathBoundPictureBox"
        Me.PicturePathPathBoundPictureBox.Size = New System.Drawing.Size(684, 411)
        Me.PicturePathPathBoundPictureBox.TabIndex = 2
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
        'frm_PicView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(684, 411)
        Me.Controls.Add(Me.PicturePathPathBoundPictureBox)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_PicView"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "PictureView"
        CType(Me.bs_Pictures, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_HelpDeskNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cms_ShowInFolder.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Ds_HelpDeskNotes As ds_HelpDeskNotes
    Friend WithEvents bs_Pictures As BindingSource
    Friend WithEvents PicturePathPathBoundPictureBox As PathBoundPictureBox
    Friend WithEvents cms_ShowInFolder As ContextMenuStrip
    Friend WithEvents tsmi_ShowFolder As ToolStripMenuItem
End Class
