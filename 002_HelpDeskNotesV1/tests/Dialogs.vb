Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a click that opens modal dialogs and answers each dialog, in order, once it shows. A
''' dialog beyond the answers, or one whose answer fails, is disposed and fails the test.
''' </summary>
Public Module Dialogs

    ''' <summary>The text of each message box answered, in order.</summary>
    Public ReadOnly Messages As New List(Of String)

    Public Sub Answer(click As Action, ParamArray answers() As Action(Of Form))
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim answered As New HashSet(Of Form)
        Dim unexpected As Form = Nothing
        Dim failure As Exception = Nothing
        Dim timer As New Timer With {.Interval = 20}
        AddHandler timer.Tick, Sub()
                                   Dim top = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                   If top Is Nothing OrElse answered.Contains(top) Then Return
                                   answered.Add(top)
                                   timer.Stop()
                                   Try
                                       If pending.Count = 0 Then
                                           unexpected = top
                                           top.Dispose()
                                       Else
                                           pending.Dequeue()(top)
                                       End If
                                   Catch ex As Exception
                                       failure = If(failure, ex)
                                       top.Dispose()
                                   End Try
                                   timer.Start()
                               End Sub
        Messages.Clear()
        timer.Start()
        Try
            click()
        Finally
            timer.Dispose()
        End Try
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        Assert.True(unexpected Is Nothing, "unexpected dialog: " & If(unexpected Is Nothing, "", unexpected.Text & " " & MessageText(unexpected)))
        Assert.Empty(pending)
    End Sub

    ''' <summary>Answers a message box with OK, keeping its text in Messages.</summary>
    Public ReadOnly Ok As Action(Of Form) = Sub(box)
                                                Messages.Add(MessageText(box))
                                                box.Close()
                                            End Sub

    Private Function MessageText(box As Form) As String
        Dim field = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(field Is Nothing, "", CStr(field.GetValue(box)))
    End Function

    ''' <summary>Answers a dialog of type T: sets it up, then clicks its button.</summary>
    Public Function Fill(Of T As Form)(setup As Action(Of T), button As Func(Of T, Button)) As Action(Of Form)
        Return Sub(f)
                   Dim dialog = Assert.IsType(Of T)(f)
                   setup(dialog)
                   button(dialog).PerformClick()
               End Sub
    End Function

    ''' <summary>A new empty folder, set as the notes folder with the given hpdb.xml content.</summary>
    Public Function NewFolder(Optional xml As String = Nothing) As String
        Dim folder = Path.Combine(Path.GetTempPath(), "hdn-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        If xml IsNot Nothing Then File.WriteAllText(Path.Combine(folder, "hpdb.xml"), xml)
        HelpDesk_Notes_V1.My.MySettings.Default.db_rootPath = folder
        Return folder
    End Function

    Public Const TwoCategories As String = "<ds_HelpDeskNotes>" &
        "<dt_Categorys><CategoryID>1</CategoryID><CategoryName>Printers</CategoryName></dt_Categorys>" &
        "<dt_Categorys><CategoryID>2</CategoryID><CategoryName>Accounts</CategoryName></dt_Categorys>" &
        "<dt_Notes><NoteID>1</NoteID><NoteName>Reset password</NoteName><NoteText>Open the admin page.</NoteText><CategoryID>2</CategoryID></dt_Notes>" &
        "<dt_Notes><NoteID>2</NoteID><NoteName>Lock account</NoteName><NoteText>Disable it.</NoteText><CategoryID>2</CategoryID></dt_Notes>" &
        "<dt_Notes><NoteID>3</NoteID><NoteName>Paper jam</NoteName><NoteText>Open tray 2.</NoteText><CategoryID>1</CategoryID></dt_Notes>" &
        "</ds_HelpDeskNotes>"

    ''' <summary>The names in a list box, as shown.</summary>
    Public Function Shown(list As ListBox) As String()
        Return list.Items.Cast(Of Object).Select(Function(item) list.GetItemText(item)).ToArray()
    End Function

    ''' <summary>The hpdb.xml of the folder, read back into a new DataSet.</summary>
    Public Function Written(folder As String) As ds_HelpDeskNotes
        Dim ds As New ds_HelpDeskNotes
        ds.ReadXml(Path.Combine(folder, "hpdb.xml"))
        Return ds
    End Function
End Module

Public Module Mouse
    ''' <summary>Opens the control's context menu from the control, as a right-click does.</summary>
    Public Sub RightClick(control As Control)
        Dim menu = control.ContextMenuStrip
        GetType(ContextMenuStrip).GetMethod("SetSourceControl", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(menu, {control})
        menu.Show(control, Point.Empty)
    End Sub
End Module

Public Module Events
    ''' <summary>Raises a control's event through its protected On... method, as Windows Forms does.</summary>
    Public Sub Raise(control As Control, method As String, args As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {args.GetType()}, Nothing).Invoke(control, {args})
    End Sub
End Module
