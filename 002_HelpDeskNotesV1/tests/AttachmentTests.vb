''' <summary>
''' Drives the help-desk windows from end to end. Each test points the settings at a new temporary
''' notes folder and opens the main window through Answer, so every modal dialog is scripted in
''' order. It then reads hpdb.xml back with Written to check what the program stored. The attachment
''' tests add, cancel, open and delete pictures, files and links on the selected note, and check the
''' copies placed under Additional. HostProgramTests put a recording shell script, named like a
''' Windows program, first on PATH and read back the arguments the program started it with.
''' </summary>
Public Class AttachmentTests

    ''' <summary>The main window on a new folder, edit allowed, with "Accounts" selected.</summary>
    Private Shared Function Open() As frm_MainView
        ' NewFolder also points the settings at this folder; the two attachment subfolders are
        ' created so the copied attachments have somewhere to go.
        Dim folder = NewFolder(TwoCategories)
        Directory.CreateDirectory(Path.Combine(folder, "Additional", "Pictures"))
        Directory.CreateDirectory(Path.Combine(folder, "Additional", "Files"))
        Dim main As New frm_MainView
        ' Show and the edit toggle each run under Answer with no answers, so any dialog they open
        ' fails the test.
        Answer(Sub() main.Show())
        Answer(Sub() main.tsmi_AllowEdit.PerformClick())
        Return main
    End Function

    ''' <summary>A picture of the given size in a new source folder.</summary>
    Private Shared Function NewPicture(name As String, width As Integer, height As Integer) As String
        ' A new folder per call lets the same file name be created more than once without one
        ' picture overwriting another.
        Dim source = Path.Combine(Path.GetTempPath(), "hdn-src-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(source)
        Dim file = Path.Combine(source, name)
        Using picture As New Bitmap(width, height)
            picture.Save(file, Imaging.ImageFormat.Png)
        End Using
        Return file
    End Function

    Private Shared Function Folder() As String
        Return HelpDesk_Notes_V1.My.MySettings.Default.db_rootPath
    End Function

    ''' <summary>
    ''' Rows are sorted by PictureID, so they come back in the order the pictures were added.
    ''' </summary>
    Private Shared Function Pictures() As DataRow()
        Return Written(Folder()).Tables("dt_Pictures").Select("", "PictureID")
    End Function

    <Fact>
    Public Sub AddPicture_CopiesItUnderANumberedNameAndKeepsTheCopysPath()
        Dim main = Open()
        Dim source = NewPicture("screen.png", 20, 10)
        ' This one answer is reused for two dialogs: it clears the picture, drops the source file
        ' onto the box, checks that the name box took the file name without its extension, and
        ' saves.
        Dim addPicture = Fill(Of frm_AddPic)(Sub(d) d.PathBoundPictureBox1.PicturePath = "",
                                              Function(d)
                                                  Dim drop As New DataObject()
                                                  drop.SetFileDropList(New Specialized.StringCollection From {source})
                                                  Dim args As New DragEventArgs(drop, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
                                                  Raise(d.PathBoundPictureBox1, "OnDragDrop", args)
                                                  Assert.Equal("screen", d.txtb_PicName.Text)
                                                  Return d.btn_Save
                                              End Function)
        Answer(Sub() main.tsmi_Edit_Note.PerformClick(),
               Fill(Of frm_NoteCreationEdition)(Sub(d)
                                                    Answer(Sub() d.btn_AddPicture.PerformClick(), addPicture)
                                                    Answer(Sub() d.btn_AddPicture.PerformClick(), addPicture)
                                                    Answer(Sub() d.btn_AddPicture.PerformClick(),
                                                           Fill(Of frm_AddPic)(Sub(p) p.txtb_PicName.Text = "dropped", Function(p) p.btn_Cancel))
                                                    ' The cancelled third dialog adds nothing, which
                                                    ' leaves two entries that are both named 'screen'.
                                                    Assert.Equal({"screen", "screen"}, Shown(d.lstb_Pictures))
                                                End Sub, Function(d) d.btn_Save))
        Dim rows = Pictures()
        Assert.Equal(2, rows.Length)
        ' The second copy of screen.png is stored under the numbered name screen(2).png. The
        ' stored path string is compared with backslash-separated parts, while the copy's
        ' existence is checked through Path.Combine.
        Assert.Equal(Folder() & "\Additional\Pictures\screen.png", rows(0)("PicturePath"))
        Assert.Equal(Folder() & "\Additional\Pictures\screen(2).png", rows(1)("PicturePath"))
        Assert.True(File.Exists(Path.Combine(Folder(), "Additional", "Pictures", "screen(2).png")))
        ' Open selects Accounts, whose first note by name is 'Lock account' with ID 2, so that is
        ' the note being edited.
        Assert.Equal(2, rows(0)("NoteID"))

        ' Deleting the selected picture removes exactly one of the two rows.
        Answer(Sub() main.tsmi_Edit_Note.PerformClick(),
               Fill(Of frm_NoteCreationEdition)(Sub(d) d.btn_Delete_Picture.PerformClick(), Function(d) d.btn_Save))
        Assert.Equal(1, Pictures().Length)
        main.Close()
    End Sub

    <Fact>
    Public Sub PictureDrop_TakesOneFileWithAPictureExtension()
        Dim dialog As New frm_AddPic
        Dim effect = Function(files() As String) As DragDropEffects
                         Dim drop As New DataObject()
                         Dim list As New Specialized.StringCollection
                         list.AddRange(files)
                         drop.SetFileDropList(list)
                         Dim args As New DragEventArgs(drop, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
                         Raise(dialog.PathBoundPictureBox1, "OnDragEnter", args)
                         Return args.Effect
                     End Function
        ' DragEnter offers Copy only for a single file with a picture extension such as .jpg or
        ' .ico; a .txt file or two pictures at once get None.
        Assert.Equal(DragDropEffects.Copy, effect({"/tmp/a.jpg"}))
        Assert.Equal(DragDropEffects.Copy, effect({"/tmp/a.ico"}))
        Assert.Equal(DragDropEffects.None, effect({"/tmp/a.txt"}))
        Assert.Equal(DragDropEffects.None, effect({"/tmp/a.png", "/tmp/b.png"}))
    End Sub

    <Fact>
    Public Sub AddFile_CopiesTheFileAndSavesOnlyWithANameAndAnExistingFile()
        Dim main = Open()
        ' NewPicture is used here only to get a new folder; report.txt is written beside the dummy
        ' picture.
        Dim source = Path.Combine(Path.GetDirectoryName(NewPicture("x.png", 1, 1)), "report.txt")
        File.WriteAllText(source, "r")
        Answer(Sub() main.tsmi_Add_Note.PerformClick(),
               Fill(Of frm_NoteCreationEdition)(Sub(d)
                                                    d.txtb_NoteName.Text = "With file"
                                                    Answer(Sub() d.btn_AddFile.PerformClick(),
                                                           Fill(Of frm_AddFile)(Sub(f)
                                                                                    f.txtb_FileName.Text = "Report"
                                                                                    ' Save stays disabled while the path names no
                                                                                    ' existing file, and turns on once both a name and a
                                                                                    ' real file are given.
                                                                                    f.txtb_FilePath.Text = source & ".missing"
                                                                                    Assert.False(f.btn_Save.Enabled)
                                                                                    f.txtb_FilePath.Text = source
                                                                                    Assert.True(f.btn_Save.Enabled)
                                                                                End Sub, Function(f) f.btn_Save))
                                                End Sub, Function(d) d.btn_Save))
        ' The file row is linked by NoteID to the newly created note 'With file', and the file was
        ' copied under Additional\Files.
        Dim row = Written(Folder()).Tables("dt_Files").Select().Single()
        Assert.Equal("Report", row("FileName"))
        Assert.Equal(Folder() & "\Additional\Files\report.txt", row("FilePath"))
        Assert.True(File.Exists(Path.Combine(Folder(), "Additional", "Files", "report.txt")))
        Assert.Equal("With file", Written(Folder()).Tables("dt_Notes").Select("NoteID = " & row("NoteID").ToString).Single()("NoteName"))

        ' With the copy deleted, double-clicking the file entry shows exactly one message box,
        ' which is answered with Ok.
        File.Delete(Path.Combine(Folder(), "Additional", "Files", "report.txt"))
        Answer(Sub() main.tsmi_Edit_Note.PerformClick(),
               Fill(Of frm_NoteCreationEdition)(Sub(d) Answer(Sub() Raise(d.lstb_Files, "OnDoubleClick", EventArgs.Empty), Ok), Function(d) d.btn_Cancel))
        Assert.Single(Messages)
        main.Close()
    End Sub

    <Fact>
    Public Sub AddLink_SavesOnlyWithNameAndUrlAndDeleteRemovesIt()
        Dim main = Open()
        Answer(Sub() main.tsmi_Edit_Note.PerformClick(),
               Fill(Of frm_NoteCreationEdition)(Sub(d)
                                                    Answer(Sub() d.btn_AddLink.PerformClick(),
                                                           Fill(Of frm_AddLink)(Sub(l)
                                                                                    ' Save needs both a name and a URL; a name alone
                                                                                    ' leaves it disabled.
                                                                                    l.LinkNameTextBox.Text = "Portal"
                                                                                    Assert.False(l.btn_Save.Enabled)
                                                                                    l.LinkURLTextBox.Text = "http://localhost/portal"
                                                                                    Assert.True(l.btn_Save.Enabled)
                                                                                End Sub, Function(l) l.btn_Save))
                                                    Answer(Sub() d.btn_AddLink.PerformClick(),
                                                           Fill(Of frm_AddLink)(Sub(l) l.LinkNameTextBox.Text = "Dropped", Function(l) l.btn_Cancel))
                                                    ' The cancelled second dialog leaves only 'Portal'
                                                    ' in the list, and double-clicking that entry is
                                                    ' answered by one message box.
                                                    Assert.Equal({"Portal"}, Shown(d.lstb_Links))
                                                    Answer(Sub() Raise(d.lstb_Links, "OnDoubleClick", EventArgs.Empty), Ok)
                                                End Sub, Function(d) d.btn_Save))
        Dim link = Written(Folder()).Tables("dt_Links").Select().Single()
        Assert.Equal("http://localhost/portal", link("LinkURL"))

        Answer(Sub() main.tsmi_Edit_Note.PerformClick(),
               Fill(Of frm_NoteCreationEdition)(Sub(d) d.btn_Delete_Link.PerformClick(), Function(d) d.btn_Save))
        Assert.Empty(Written(Folder()).Tables("dt_Links").Select())
        main.Close()
    End Sub

    <Fact>
    Public Sub DetailView_ShowsTheNoteWithItsAttachmentsAndOpensTheViewer()
        Dim main = Open()
        ' The picture is 2000 × 100 pixels, and the viewer opened for it is expected to measure
        ' 960 × 100.
        Dim source = NewPicture("wide.png", 2000, 100)
        Answer(Sub() main.tsmi_Edit_Note.PerformClick(),
               Fill(Of frm_NoteCreationEdition)(Sub(d)
                                                    Answer(Sub() d.btn_AddPicture.PerformClick(),
                                                           Fill(Of frm_AddPic)(Sub(p)
                                                                                   p.rtb_PicPath.Text = source
                                                                                   p.txtb_PicName.Text = "wide"
                                                                               End Sub, Function(p) p.btn_Save))
                                                End Sub, Function(d) d.btn_Save))
        Dim viewerSize As Size
        ' The detail view shows the selected note 'Lock account' with the picture just added and
        ' its stored path under the folder; Escape closes the picture viewer.
        Answer(Sub() main.btn_DetailView.PerformClick(),
               Sub(f)
                   Dim d = Assert.IsType(Of frm_DetailView)(f)
                   Assert.Equal("Disable it.", d.rtb_NoteText.Text)
                   Assert.Equal({"wide"}, Shown(d.lstb_Pictures))
                   Assert.Equal(Folder() & "\Additional\Pictures\wide.png", d.PicturePathPathBoundPictureBox.PicturePath)
                   Answer(Sub() Raise(d.lstb_Pictures, "OnDoubleClick", EventArgs.Empty),
                          Sub(v)
                              viewerSize = v.Size
                              Raise(v, "OnKeyDown", New KeyEventArgs(Keys.Escape))
                          End Sub)
                   d.Close()
               End Sub)
        Assert.Equal(New Size(960, 100), viewerSize)

        ' Printers holds a single note; once that note is deleted, the detail view has nothing to
        ' show and reports 'No entry available'.
        main.lstb_Categorys.SelectedIndex = 1
        Answer(Sub() main.tsmi_Delete_Note.PerformClick())
        Answer(Sub() main.btn_DetailView.PerformClick(), Ok)
        Assert.Equal({"No entry available"}, Messages)
        main.Close()
    End Sub

    <Fact>
    Public Sub FileNames_AreTakenFromEitherKindOfPath()
        ' getFileName(False) drops only the last extension, so 'report.v2.pdf' gives 'report.v2',
        ' while True keeps it. Both separator styles work, and getFileExtension returns the last
        ' extension with its dot.
        Assert.Equal("report.v2", "C:\Docs\report.v2.pdf".getFileName(False))
        Assert.Equal("report.v2.pdf", "/home/docs/report.v2.pdf".getFileName(True))
        Assert.Equal("report", "/home/docs/report.pdf".getFileName(False))
        Assert.Equal(".pdf", "C:\Docs\report.v2.pdf".getFileExtension())
    End Sub
End Class

Public Class HostProgramTests

    ''' <summary>Puts a program of the given name first on PATH that writes its arguments to a file.</summary>
    Private Shared Function Recording(program As String) As String
        ' The script is given the program's name, made executable and placed ahead of the rest of
        ' PATH. Starting that name therefore runs the script, which writes all its arguments,
        ' joined by spaces, to args.txt.
        Dim folder = Path.Combine(Path.GetTempPath(), "hdn-bin-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim record = Path.Combine(folder, "args.txt")
        File.WriteAllText(Path.Combine(folder, program), "#!/bin/sh" & vbLf & "printf '%s' ""$*"" > '" & record & "'" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & Path.Combine(folder, program)).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", folder & ":" & Environment.GetEnvironmentVariable("PATH"))
        Return record
    End Function

    ''' <summary>
    ''' Polls every 50 ms for up to 100 tries, about five seconds, because the started program
    ''' writes its record on its own time; it returns Nothing if the record never appears.
    ''' </summary>
    Private Shared Function Recorded(record As String) As String
        For i = 1 To 100
            Threading.Thread.Sleep(50)
            If File.Exists(record) Then Return File.ReadAllText(record)
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub Notepad_IsStartedFromTheMenu()
        Dim record = Recording("notepad.exe")
        NewFolder(TwoCategories)
        Dim main As New frm_MainView
        Answer(Sub() main.Show())
        main.tsmi_Notepad.PerformClick()
        ' Notepad is started with no arguments, so the record holds an empty string.
        Assert.Equal("", Recorded(record))
        main.Close()
    End Sub

    <Fact>
    Public Sub ShowInFolder_SelectsTheStoredFileInExplorer()
        Dim record = Recording("explorer.exe")
        ' The stored file row points at a Windows path and belongs to note 2, the note that the
        ' detail view shows.
        Dim folder = NewFolder(TwoCategories.Replace("</ds_HelpDeskNotes>",
            "<dt_Files><FileID>1</FileID><FileName>Report</FileName><FilePath>C:\Docs\report.pdf</FilePath><NoteID>2</NoteID></dt_Files>" &
            "<dt_Links><LinkID>1</LinkID><LinkName>Portal</LinkName><LinkURL>intranet/portal</LinkURL><NoteID>2</NoteID></dt_Links></ds_HelpDeskNotes>"))
        Dim main As New frm_MainView
        Answer(Sub() main.Show())
        Answer(Sub() main.btn_DetailView.PerformClick(),
               Sub(f)
                   Dim d = Assert.IsType(Of frm_DetailView)(f)
                   ' The menu is opened from the files list, as a right-click would open it,
                   ' before Show in folder is clicked.
                   RightClick(d.lstb_Files)
                   d.tsmi_ShowFolder.PerformClick()
                   ' Double-clicking the file and double-clicking the link are each answered by
                   ' one message box.
                   Answer(Sub() Raise(d.lstb_Files, "OnDoubleClick", EventArgs.Empty), Ok)
                   Answer(Sub() Raise(d.lstb_Links, "OnDoubleClick", EventArgs.Empty), Ok)
                   d.Close()
               End Sub)
        ' Explorer is expected to receive '/select,' followed by the stored path, with its
        ' backslashes turned into this platform's separator.
        Assert.Equal("/select," & "C:\Docs\report.pdf".Replace("\", Path.DirectorySeparatorChar), Recorded(record))
        main.Close()
    End Sub
End Class
