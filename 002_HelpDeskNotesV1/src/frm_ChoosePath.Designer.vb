<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ChoosePath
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ChoosePath))
        Me.btn_Browse = New System.Windows.Forms.Button()
        Me.lbl_choosePath = New System.Windows.Forms.Label()
        Me.txtb_choosenPath = New System.Windows.Forms.TextBox()
        Me.cms_CopyPaste = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctsmi_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctsmi_Paste = New System.Windows.Forms.ToolStripMenuItem()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.fbd_choosePath = New System.Windows.Forms.FolderBrowserDialog()
        Me.cms_CopyPaste.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_Browse
        '
        Me.btn_Browse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_Browse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Browse.Location = New System.Drawing.Point(240, 42)
        Me.btn_Browse.Name = "btn_Browse"
        Me.btn_Browse.Size = New System.Drawing.Size(75, 23)
        Me.btn_Browse.TabIndex = 5
        Me.btn_Browse.Text = "Browse"
        Me.btn_Browse.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_Browse.UseVisualStyleBackColor = True
        '
        'lbl_choosePath
        '
        Me.lbl_choosePath.AutoSize = True
        Me.lbl_choosePath.Location = New System.Drawing.Point(3, 4)
        Me.lbl_choosePath.Name = "lbl_choosePath"
        Me.lbl_choosePath.Size = New System.Drawing.Size(274, 13)
        Me.lbl_choosePath.TabIndex = 7
        Me.lbl_choosePath.Text = "Please choose the Path, where the DataBase is stored. :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txtb_choosenPath
        '
        Me.txtb_choosenPath.ContextMenuStrip = Me.cms_CopyPaste
        Me.txtb_choosenPath.Location = New System.Drawing.Point(6, 20)
        Me.txtb_choosenPath.Name = "txtb_choosenPath"
        Me.txtb_choosenPath.Size = New System.Drawing.Size(309, 20)
        Me.txtb_choosenPath.TabIndex = 4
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
        'btn_Cancel
        '
        Me.btn_Cancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Location = New System.Drawing.Point(87, 42)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.btn_Cancel.TabIndex = 8
        Me.btn_Cancel.Text = "Cancel"
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'btn_Save
        '
        Me.btn_Save.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_Save.Enabled = False
        Me.btn_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save.Location = New System.Drawing.Point(6, 42)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(75, 23)
        Me.btn_Save.TabIndex = 6
        Me.btn_Save.Text = "Save"
        Me.btn_Save.UseVisualStyleBackColor = True
        '
        'frm_ChoosePath
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(321, 68)
        Me.Controls.Add(Me.btn_Browse)
        Me.Controls.Add(Me.lbl_choosePath)
        Me.Controls.Add(Me.txtb_choosenPath)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Save)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_ChoosePath"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Choose a Path"
        Me.cms_CopyPaste.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Browse As System.Windows.Forms.Button
    Friend WithEvents lbl_choosePath As System.Windows.Forms.Label
    Friend WithEvents txtb_choosenPath As System.Windows.Forms.TextBox
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents fbd_choosePath As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents cms_CopyPaste As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctsmi_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctsmi_Paste As System.Windows.Forms.ToolStripMenuItem
End Class
