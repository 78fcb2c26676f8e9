Imports System.Reflection

''' <summary>
''' Tests that drive the main form through startup and check what it shows, using the same creation
''' path as the running application.
''' </summary>
Public Class StartTests

    ''' <summary>Starts the main form as the application framework does.</summary>
    Private Shared Function Start() As frm_MainView
        Dim app As New HelpDesk_Notes_V1.My.MyApplication
        Dim type = GetType(HelpDesk_Notes_V1.My.MyApplication)
        ' OnCreateMainForm is non-public, so reflection is needed to let the application's own
        ' code build the form and store it in MainForm.
        type.GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        ' Assert.IsType fails unless MainForm is exactly frm_MainView, and otherwise returns it
        ' already cast.
        Return Assert.IsType(Of frm_MainView)(type.GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app))
    End Function

    <Fact>
    Public Sub Start_ShowsCategoriesSortedAndTheSelectedCategorysNotes()
        NewFolder(TwoCategories)
        Dim main = Start()
        Answer(Sub() main.Show())
        Assert.Equal({"Accounts", "Printers"}, Shown(main.lstb_Categorys))
        Assert.Equal(0, main.lstb_Categorys.SelectedIndex)
        Assert.Equal({"Lock account", "Reset password"}, Shown(main.lstb_Categorys_Notes))
        Assert.Equal("Disable it.", main.rtb_NoteText.Text)
        ' Setting SelectedIndex from code raises the selection change, so the notes list and note
        ' name then follow the second category.
        main.lstb_Categorys.SelectedIndex = 1
        Assert.Equal({"Paper jam"}, Shown(main.lstb_Categorys_Notes))
        Assert.Equal("Paper jam", main.lbl_NoteName.Text)
        main.Close()
    End Sub

    <Fact>
    Public Sub Start_WithNoFolderAsksForOneFirst()
        ' Default settings are shared by the whole process, so any later test also sees this blank
        ' path.
        HelpDesk_Notes_V1.My.MySettings.Default.db_rootPath = ""
        ' "N" formats the GUID as 32 hex digits without hyphens, giving a new folder name on every
        ' run.
        Dim folder = Path.Combine(Path.GetTempPath(), "hdn-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim main = Start()
        Answer(Sub() main.Show(),
               Fill(Of frm_ChoosePath)(Sub(d) d.txtb_choosenPath.Text = folder, Function(d) d.btn_Save),
               Ok)
        Assert.StartsWith("New Path was choosen", Messages(0))
        Assert.Equal(folder, HelpDesk_Notes_V1.My.MySettings.Default.db_rootPath)
        Assert.True(Directory.Exists(Path.Combine(folder, "Additional", "Pictures")))
        Assert.True(Directory.Exists(Path.Combine(folder, "Additional", "Files")))
        main.Close()
    End Sub
End Class
