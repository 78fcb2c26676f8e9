''' <summary>
''' Tests the main window against scripted dialogs and an hpdb.xml in a new temporary folder. The
''' tests cover choosing and changing the notes folder, the working.txt lock that Allow Edit takes,
''' and adding, editing and deleting categories and notes. They also cover refresh, the filters, the
''' copy and paste menu and the stored window size. Each test opens the window through Answer, acts
''' by clicking menu items or setting list selections, and reads the file back with Written or
''' Names. AllowEdit clicks the toggle once, so calling it twice turns editing off again.
''' </summary>
Public Class MainViewTests

    ''' <summary>
    ''' Writes the given hpdb.xml into a new folder that becomes the settings path, then shows the
    ''' window with no dialog expected.
    ''' </summary>
    Private Shared Function Open(Optional xml As String = TwoCategories) As frm_MainView
        NewFolder(xml)
        Dim main As New frm_MainView
        Answer(Sub() main.Show())
        Return main
    End Function

    Private Shared Function AllowEdit(main As frm_MainView) As frm_MainView
        Answer(Sub() main.tsmi_AllowEdit.PerformClick())
        Return main
    End Function

    ''' <summary>
    ''' Returns the column's values from the written file, sorted by that column, so the order does
    ''' not depend on IDs.
    ''' </summary>
    Private Shared Function Names(folder As String, table As String, column As String) As String()
        Return Written(folder).Tables(table).Select("", column).Select(Function(r) r(column).ToString()).ToArray()
    End Function

    Private Shared ReadOnly Property Folder As String
        Get
            Return HelpDesk_Notes_V1.My.MySettings.Default.db_rootPath
        End Get
    End Property

    <Fact>
    Public Sub ChangePath_LoadsTheChosenFolderOrKeepsTheOldOne()
        Dim main = Open()
        Dim first = Folder
        ' NewFolder also repoints the settings, so the next line points them back at the first
        ' folder.
        Dim empty = NewFolder()
        HelpDesk_Notes_V1.My.MySettings.Default.db_rootPath = first

        ' Cancel keeps the first folder and says so in one message.
        Answer(Sub() main.tsmi_Change_Path.PerformClick(),
               Fill(Of frm_ChoosePath)(Sub(d) Assert.Equal(first, d.txtb_choosenPath.Text), Function(d) d.btn_Cancel), Ok)
        Assert.StartsWith("No new Path was choosen, still using:", Messages(0))
        Assert.Equal(first, Folder)

        ' Saving the empty folder switches to it, creates the Additional subfolders, and shows no
        ' categories.
        Answer(Sub() main.tsmi_Change_Path.PerformClick(),
               Fill(Of frm_ChoosePath)(Sub(d) d.txtb_choosenPath.Text = empty, Function(d) d.btn_Save), Ok)
        Assert.Equal(empty, Folder)
        Assert.True(Directory.Exists(Path.Combine(empty, "Additional", "Files")))
        Assert.Empty(Shown(main.lstb_Categorys))

        ' Back in the first folder, the categories are listed by name, Accounts is selected and
        ' its two notes are shown.
        Answer(Sub() main.tsmi_Change_Path.PerformClick(),
               Fill(Of frm_ChoosePath)(Sub(d) d.txtb_choosenPath.Text = first, Function(d) d.btn_Save), Ok)
        Assert.Equal({"Accounts", "Printers"}, Shown(main.lstb_Categorys))
        Assert.Equal(0, main.lstb_Categorys.SelectedIndex)
        Assert.Equal({"Lock account", "Reset password"}, Shown(main.lstb_Categorys_Notes))
        main.Close()
    End Sub

    <Fact>
    Public Sub ChoosePath_SavesOnlyAnExistingOtherFolder()
        Dim current = NewFolder()
        Dim dialog As New frm_ChoosePath
        ' The current folder is refused, and so are a missing folder and an empty path; only
        ' another existing folder enables Save.
        dialog.txtb_choosenPath.Text = current
        Assert.False(dialog.btn_Save.Enabled)
        dialog.txtb_choosenPath.Text = Path.Combine(current, "missing")
        Assert.False(dialog.btn_Save.Enabled)
        dialog.txtb_choosenPath.Text = Path.GetTempPath()
        Assert.True(dialog.btn_Save.Enabled)
        dialog.txtb_choosenPath.Text = ""
        Assert.False(dialog.btn_Save.Enabled)
    End Sub

    <Fact>
    Public Sub Cancel_WithNoFolderSaysSoAndCloses()
        ' An empty path makes Show ask for a folder; cancelling shows one message and leaves the
        ' window closed or hidden.
        HelpDesk_Notes_V1.My.MySettings.Default.db_rootPath = ""
        Dim main As New frm_MainView
        Answer(Sub() main.Show(), Fill(Of frm_ChoosePath)(Sub(d) d.txtb_choosenPath.Text = "", Function(d) d.btn_Cancel), Ok)
        Assert.StartsWith("No Path was choosen.", Messages(0))
        Assert.True(main.IsDisposed OrElse Not main.Visible)
    End Sub

    <Fact>
    Public Sub AllowEdit_LocksTheFolderAndDisableEditUnlocksIt()
        Dim main = Open()
        ' working.txt in the notes folder marks that someone is editing the notes.
        Dim lock = Path.Combine(Folder, "working.txt")
        AllowEdit(main)
        Assert.True(File.Exists(lock))
        Assert.True(main.tsmi_Edit_Entrys.Visible)
        Assert.Equal("Disable Edit", main.tsmi_AllowEdit.Text)

        Answer(Sub() main.tsmi_AllowEdit.PerformClick())
        Assert.False(File.Exists(lock))
        Assert.False(main.tsmi_Edit_Entrys.Visible)
        Assert.Equal("Allow Edit", main.tsmi_AllowEdit.Text)
        main.Close()
    End Sub

    <Fact>
    Public Sub AllowEdit_IsRefusedWhileSomeoneElseWorks()
        Dim main = Open()
        ' A lock made by someone else refuses editing with one message, and closing the window
        ' leaves that lock in place.
        File.WriteAllText(Path.Combine(Folder, "working.txt"), "")
        Answer(Sub() main.tsmi_AllowEdit.PerformClick(), Ok)
        Assert.Equal({"Someone is already working on the Database"}, Messages)
        Assert.False(main.tsmi_Edit_Entrys.Visible)
        Assert.Equal("Allow Edit", main.tsmi_AllowEdit.Text)
        main.Close()
        Assert.True(File.Exists(Path.Combine(Folder, "working.txt")))
    End Sub

    <Fact>
    Public Sub Close_WritesOnlyAfterEditWasAllowed()
        Dim main = Open()
        Dim file = Path.Combine(Folder, "hpdb.xml")
        ' Without edit rights, closing leaves a file that was changed elsewhere as it is.
        IO.File.WriteAllText(file, TwoCategories.Replace("Printers", "Changed elsewhere"))
        main.Close()
        Assert.Contains("Changed elsewhere", IO.File.ReadAllText(file))

        main = AllowEdit(Open())
        ' With edit on, closing writes the window's own copy, so the outside change is overwritten
        ' and Printers returns.
        IO.File.WriteAllText(Path.Combine(Folder, "hpdb.xml"), TwoCategories.Replace("Printers", "Changed elsewhere"))
        main.Close()
        Assert.Equal({"Accounts", "Printers"}, Names(Folder, "dt_Categorys", "CategoryName"))

        ' Toggled twice, editing is off again and nothing is written on close.
        main = AllowEdit(AllowEdit(Open()))
        IO.File.WriteAllText(Path.Combine(Folder, "hpdb.xml"), TwoCategories.Replace("Printers", "Changed elsewhere"))
        main.Close()
        Assert.Equal({"Accounts", "Changed elsewhere"}, Names(Folder, "dt_Categorys", "CategoryName"))
    End Sub

    <Fact>
    Public Sub Categories_AreAddedEditedAndDeletedWithTheirNotes()
        ' An extra note, Clean heads, sits in Printers so that deleting categories can be checked
        ' against their notes.
        Dim main = AllowEdit(Open(TwoCategories.Replace("</ds_HelpDeskNotes>", "<dt_Notes><NoteID>4</NoteID><NoteName>Clean heads</NoteName><CategoryID>1</CategoryID></dt_Notes></ds_HelpDeskNotes>")))
        Answer(Sub() main.tsmi_Add_Category.PerformClick(),
               Fill(Of frm_CategoryName)(Sub(d) d.txtb_CategoryName.Text = "Network", Function(d) d.btn_Save))
        ' Each assert reads the file at once, so every save reaches disk immediately. Network
        ' sorts between Accounts and Printers at index 1, and it is selected with no notes and
        ' with blank note fields.
        Assert.Equal({"Accounts", "Network", "Printers"}, Names(Folder, "dt_Categorys", "CategoryName"))
        Assert.Equal(1, main.lstb_Categorys.SelectedIndex)
        Assert.Empty(Shown(main.lstb_Categorys_Notes))
        Assert.Equal({"", ""}, {main.lbl_NoteName.Text, main.rtb_NoteText.Text})
        Answer(Sub() main.tsmi_Add_Note.PerformClick(),
               Fill(Of frm_NoteCreationEdition)(Sub(d) d.txtb_NoteName.Text = "Cabling", Function(d) d.btn_Save))
        Dim saved = Written(Folder)
        ' The new note takes the key of the selected category, Network.
        Assert.Equal(saved.Tables("dt_Categorys").Select("CategoryName = 'Network'").Single()("CategoryID"), saved.Tables("dt_Notes").Select("NoteName = 'Cabling'").Single()("CategoryID"))
        Assert.Equal("Cabling", main.lbl_NoteName.Text)

        Answer(Sub() main.tsmi_Add_Category.PerformClick(),
               Fill(Of frm_CategoryName)(Sub(d) d.txtb_CategoryName.Text = "Dropped", Function(d) d.btn_Cancel))
        Assert.Equal(3, Written(Folder).Tables("dt_Categorys").Rows.Count)

        ' Index 2 is Printers, so the dialog opens with that name filled in.
        main.lstb_Categorys.SelectedIndex = 2
        Answer(Sub() main.tsmi_Edit_Category.PerformClick(),
               Fill(Of frm_CategoryName)(Sub(d)
                                             Assert.Equal("Printers", d.txtb_CategoryName.Text)
                                             d.txtb_CategoryName.Text = "Printing"
                                         End Sub, Function(d) d.btn_Save))
        Assert.Equal({"Accounts", "Network", "Printing"}, Names(Folder, "dt_Categorys", "CategoryName"))

        ' Deleting Network at index 1 leaves the selection at index 1, which is now Printing, with
        ' its two notes.
        main.lstb_Categorys.SelectedIndex = 1
        Answer(Sub() main.tsmi_DeleteCategory.PerformClick())
        Assert.Equal(1, main.lstb_Categorys.SelectedIndex)
        Assert.Equal({"Clean heads", "Paper jam"}, Shown(main.lstb_Categorys_Notes))

        main.lstb_Categorys.SelectedIndex = 0
        ' Deleting Accounts removes its two notes as well, which leaves only the Printing notes.
        Answer(Sub() main.tsmi_DeleteCategory.PerformClick())
        Assert.Equal({"Printing"}, Names(Folder, "dt_Categorys", "CategoryName"))
        Assert.Equal({"Clean heads", "Paper jam"}, Names(Folder, "dt_Notes", "NoteName"))
        main.Close()
    End Sub

    <Fact>
    Public Sub CategoryName_SavesOnlyWithAName()
        Dim dialog As New frm_CategoryName
        dialog.txtb_CategoryName.Text = "x"
        Assert.True(dialog.btn_Save.Enabled)
        dialog.txtb_CategoryName.Text = ""
        Assert.False(dialog.btn_Save.Enabled)
    End Sub

    <Fact>
    Public Sub Notes_AreAddedToTheSelectedCategoryEditedAndDeleted()
        Dim main = AllowEdit(Open())
        ' Index 1 is Printers, whose CategoryID is 1.
        main.lstb_Categorys.SelectedIndex = 1
        Answer(Sub() main.tsmi_Add_Note.PerformClick(),
               Fill(Of frm_NoteCreationEdition)(Sub(d)
                                                    ' Save stays off until the note has a name.
                                                    Assert.False(d.btn_Save.Enabled)
                                                    d.txtb_NoteName.Text = "Toner"
                                                    Assert.True(d.btn_AddPicture.Enabled)
                                                    d.rtb_NoteText.Text = "Shake it."
                                                End Sub, Function(d) d.btn_Save))
        Dim toner = Written(Folder).Tables("dt_Notes").Select("NoteName = 'Toner'").Single()
        Assert.Equal("Shake it.", toner("NoteText"))
        Assert.Equal(1, toner("CategoryID"))
        Assert.Equal({"Paper jam", "Toner"}, Shown(main.lstb_Categorys_Notes))

        ' Renaming Toner to 'Add toner' moves it to index 0 by name, and the selection and the
        ' shown name follow it.
        main.lstb_Categorys_Notes.SelectedIndex = 1
        Answer(Sub() main.tsmi_Edit_Note.PerformClick(),
               Fill(Of frm_NoteCreationEdition)(Sub(d) d.txtb_NoteName.Text = "Add toner", Function(d) d.btn_Save))
        Assert.Equal({"Add toner", "Lock account", "Paper jam", "Reset password"}, Names(Folder, "dt_Notes", "NoteName"))
        Assert.Equal({"Add toner", "Paper jam"}, Shown(main.lstb_Categorys_Notes))
        Assert.Equal(0, main.lstb_Categorys_Notes.SelectedIndex)
        Assert.Equal("Add toner", main.lbl_NoteName.Text)
        Answer(Sub() main.tsmi_Edit_Note.PerformClick(),
               Fill(Of frm_NoteCreationEdition)(Sub(d) d.rtb_NoteText.Text = "Shake it well.", Function(d) d.btn_Save))
        Assert.Equal("Shake it well.", main.rtb_NoteText.Text)

        ' This deletes Paper jam; the second delete leaves Printers with no note, so editing then
        ' shows one 'No entry available' message.
        main.lstb_Categorys_Notes.SelectedIndex = 1
        Answer(Sub() main.tsmi_Delete_Note.PerformClick())
        Assert.Equal({"Add toner", "Lock account", "Reset password"}, Names(Folder, "dt_Notes", "NoteName"))

        Answer(Sub() main.tsmi_Delete_Note.PerformClick())
        Answer(Sub() main.tsmi_Edit_Note.PerformClick(), Ok)
        Assert.Equal({"No entry available"}, Messages)
        main.Close()
    End Sub

    <Fact>
    Public Sub Refresh_ReadsTheFileAgainAndKeepsTheSelection()
        Dim main = Open()
        ' Selects Accounts and its second note by name, Reset password.
        main.lstb_Categorys.SelectedIndex = 0
        main.lstb_Categorys_Notes.SelectedIndex = 1
        File.WriteAllText(Path.Combine(Folder, "hpdb.xml"), TwoCategories.Replace("Open the admin page.", "Use the new portal."))
        ' Refresh rereads hpdb.xml and keeps that selection, so the changed text shows under the
        ' same note.
        Answer(Sub() main.tsmi_RefreshDB.PerformClick())
        Assert.Equal("Reset password", main.lbl_NoteName.Text)
        Assert.Equal("Use the new portal.", main.rtb_NoteText.Text)
        main.Close()
    End Sub

    <Fact>
    Public Sub Filters_KeepNamesContainingTheTextLiterally()
        Dim main = Open(TwoCategories.Replace("Printers", "50% [off] *'s"))
        ' The characters %, [, ], * and ' are matched as plain characters rather than as filter
        ' syntax.
        main.txtb_CategoryFilter.Text = "%"
        Assert.Equal({"50% [off] *'s"}, Shown(main.lstb_Categorys))
        main.txtb_CategoryFilter.Text = "[off] *'"
        Assert.Equal({"50% [off] *'s"}, Shown(main.lstb_Categorys))
        main.txtb_CategoryFilter.Text = "ount"
        Assert.Equal({"Accounts"}, Shown(main.lstb_Categorys))
        ' The note filter narrows the notes of the selected Accounts category.
        main.txtb_NoteFilter.Text = "pass"
        Assert.Equal({"Reset password"}, Shown(main.lstb_Categorys_Notes))
        ' Clearing both filters brings back both categories, with the first one selected.
        main.txtb_CategoryFilter.Text = ""
        main.txtb_NoteFilter.Text = ""
        Assert.Equal(2, main.lstb_Categorys.Items.Count)
        Assert.Equal(0, main.lstb_Categorys.SelectedIndex)
        main.Close()
    End Sub

    <Fact>
    Public Sub CategoryFilter_ThatMatchedNothing_ShowsEveryCategoryAgainWhenCleared()
        Dim main = Open()
        ' A filter that matches no category empties both lists; clearing it restores them,
        ' reselects the first category and shows its first note.
        main.txtb_CategoryFilter.Text = "zz"
        Assert.Empty(Shown(main.lstb_Categorys))
        Assert.Empty(Shown(main.lstb_Categorys_Notes))
        main.txtb_CategoryFilter.Text = ""
        Assert.Equal({"Accounts", "Printers"}, Shown(main.lstb_Categorys))
        Assert.Equal(0, main.lstb_Categorys.SelectedIndex)
        Assert.Equal({"Lock account", "Reset password"}, Shown(main.lstb_Categorys_Notes))
        Assert.Equal("Lock account", main.lbl_NoteName.Text)
        main.Close()
    End Sub

    <Fact>
    Public Sub CopyPaste_CopiesTheSelectionAndPastesOverIt()
        Dim main = Open()
        main.txtb_CategoryFilter.Text = "Acc"
        ' Copy takes the selected text of the filter box the menu was opened from.
        main.txtb_CategoryFilter.SelectAll()
        RightClick(main.txtb_CategoryFilter)
        main.ctsmi_Copy.PerformClick()
        Assert.Equal("Acc", Clipboard.GetText())

        RightClick(main.txtb_NoteFilter)
        Assert.True(main.ctsmi_Paste.Available)
        main.txtb_NoteFilter.Text = "xy"
        ' Paste inserts at the caret, here between x and y, which gives 'xAccy'.
        main.txtb_NoteFilter.Select(1, 0)
        main.ctsmi_Paste.PerformClick()
        Assert.Equal("xAccy", main.txtb_NoteFilter.Text)

        ' When the menu is opened from the note text box, the paste item is not available.
        RightClick(main.rtb_NoteText)
        Assert.False(main.ctsmi_Paste.Available)
        main.Close()
    End Sub

    <Fact>
    Public Sub WindowSize_IsKeptForTheNextStart()
        Dim main = Open()
        main.Size = New Size(700, 400)
        ' Setting Size in code raises no ResizeEnd, so OnResizeEnd is called directly; the size it
        ' stores is the size the next window starts with.
        GetType(Form).GetMethod("OnResizeEnd", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, {EventArgs.Empty})
        main.Close()
        Dim again As New frm_MainView
        Answer(Sub() again.Show())
        Assert.Equal(New Size(700, 400), again.Size)
        again.Close()
    End Sub
End Class
