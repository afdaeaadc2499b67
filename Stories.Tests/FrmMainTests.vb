' Each test drives frmMain as the start creates it, with SYSTEMDRIVE at a copy of the shipped install
' folder, and answers the dialogs that a user would.
Public Class FrmMainTests
    Implements IDisposable

    ''' <summary>
    ''' A fresh temporary folder for each test instance. SYSTEMDRIVE points here, so the form works
    ''' on a copy of the install tree and not on the real drive. Dispose deletes it.
    ''' </summary>
    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' Sits inside the copied tree under Root, where the registration test reads back what the form
    ''' wrote.
    ''' </summary>
    Private ReadOnly KeyIni As String = Path.Combine(Root, "Program Files", "PrinoNo Innovations", "My Story Teller", "key.ini")
    ' Story files stay beside the tests: the file dialog remembers their folder, and under Mono it
    ' hangs when that folder is gone.
    Private ReadOnly StoryFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Path.GetRandomFileName() & ".sto")
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test starts with its own window shown by
    ''' the constructor.
    ''' </summary>
    Private ReadOnly Main As Stories.frmMain

    ''' <summary>
    ''' The copy and the SYSTEMDRIVE setting both come before Start, so the form sees the copied
    ''' tree from the moment it is created.
    ''' </summary>
    Public Sub New()
        FileIO.FileSystem.CopyDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Program Files"), Path.Combine(Root, "Program Files"))
        Environment.SetEnvironmentVariable("SYSTEMDRIVE", Root)
        Main = Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList takes a snapshot first, because closing a form removes it from OpenForms during
        ' the loop. Windows from extra Start calls are closed too, before the folders are deleted.
        For Each f In Application.OpenForms.OfType(Of Form).ToList()
            f.Close()
        Next
        Directory.Delete(Root, True)
        File.Delete(StoryFile)
    End Sub

    ''' <summary>
    ''' Shared so a test can open a second window besides Main. Show, unlike ShowDialog, returns at
    ''' once.
    ''' </summary>
    Private Shared Function Start() As Stories.frmMain
        Dim frm As New Stories.frmMain
        frm.Show()
        Return frm
    End Function

    Private Function Story() As Control
        ' Looked up by name among Main's top-level controls on each call.
        Return Main.Controls("txtStory")
    End Function

    Private Shared Function Press(frm As Form, name As String) As Action
        ' Given as an Action so Answering can run the click while its timer answers any modal
        ' dialog the click opens.
        Return Sub() CType(frm.Controls(name), Button).PerformClick()
    End Function

    ' The menu item at the given indexes, such as (0, 3) for File > Read story.
    Private Shared Function Choose(frm As Form, ParamArray indexes As Integer()) As Action
        ' Walks into submenus with every index but the last, then clicks the item at the last
        ' index. For example, (1, 3) opens the second top menu and clicks its fourth item.
        Return Sub()
                   Dim items = frm.Menu.MenuItems
                   For Each i In indexes.Take(indexes.Length - 1)
                       items = items(i).MenuItems
                   Next
                   items(indexes.Last()).PerformClick()
               End Sub
    End Function

    ' An answer to a dialog: types the text, if any, into its text box (a file dialog's file name box)
    ' and presses the button.
    Private Shared Function Reply(button As String, Optional text As String = Nothing) As Action(Of Form)
        Return Sub(f)
                   ' Nothing skips typing, but an empty string is still typed, as when the
                   ' registration code is left blank.
                   If text IsNot Nothing Then
                       ' Takes the first text box, or editable combo box, in the dialog's own
                       ' Controls order. Nested controls are not searched, and First throws if
                       ' none match.
                       f.Controls.OfType(Of Control).First(Function(c) TypeOf c Is TextBox OrElse (TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown)).Text = text
                   End If
                   ' Matches the button by its exact caption.
                   f.Controls.OfType(Of Button).First(Function(b) b.Text = button).PerformClick()
               End Sub
    End Function

    Private Shared ReadOnly OK As Action(Of Form) = Reply("OK")

    ' Runs what a user does and answers, in turn, each dialog that it opens; a dialog beyond the
    ' answers given is closed. Gives the captions of the dialogs that showed.
    Private Shared Function Answering(action As Action, ParamArray answers As Action(Of Form)()) As List(Of String)
        ' Every modal form already seen is kept here, so each one is handled once even though the
        ' timer keeps ticking while it stays open.
        Dim shown As New List(Of Form)
        Dim captions As New List(Of String)
        ' A Windows Forms timer ticks through the message loop that the modal dialog runs. Its
        ' handler can therefore act on the dialog while action() is still blocked inside
        ' ShowDialog.
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       For Each f In Application.OpenForms.OfType(Of Form).Where(Function(x) x.Modal AndAlso Not shown.Contains(x)).ToList()
                                           shown.Add(f)
                                           captions.Add(f.Text)
                                           ' Answers go to dialogs by order of appearance. With OK
                                           ' and Reply("Open", file), the reminder gets OK, the
                                           ' file dialog gets Open, and any third dialog is
                                           ' closed.
                                           If shown.Count <= answers.Length Then answers(shown.Count - 1)(f) Else f.Close()
                                       Next
                                   End Sub
            timer.Start()
            ' Returns only after the action and every dialog it showed are done. Disposing the
            ' timer then stops it.
            action()
        End Using
        ' Captions keep the order the dialogs appeared in, so tests check both which dialogs
        ' showed and their order.
        Return captions
    End Function

    ' Points ProgramFiles at a browser of this test's own that records the address that it is given,
    ' runs what a user does, and gives that address.
    Private Function BrowserAddress(action As Action) As String
        ' Placed at Internet Explorer\iexplore.exe under Root, which becomes ProgramFiles below.
        Dim browser = Path.Combine(Root, "Internet Explorer", "iexplore.exe")
        Dim record = Path.Combine(Root, "address")
        Directory.CreateDirectory(Path.GetDirectoryName(browser))
        ' A shell script that writes its arguments to the record file. The next line makes it
        ' executable with chmod.
        File.WriteAllText(browser, "#!/bin/sh" & vbLf & "echo ""$@"" > '" & record & "'" & vbLf)
        Process.Start("chmod", "+x """ & browser & """").WaitForExit()
        Environment.SetEnvironmentVariable("ProgramFiles", Root)
        action()
        ' The browser runs as a separate process, so this polls every 50 ms, for up to 10 seconds,
        ' until the record is non-empty.
        Dim deadline = Now.AddSeconds(10)
        Do Until (File.Exists(record) AndAlso New FileInfo(record).Length > 0) OrElse Now > deadline
            Threading.Thread.Sleep(50)
        Loop
        ' Trim drops the newline that echo adds.
        Return File.ReadAllText(record).Trim()
    End Function

    <Fact>
    Public Sub StartShowsTheWindowUnregistered()
        Assert.True(Main.Visible)
        Assert.Equal(1, Main.Counter)
    End Sub

    <Fact>
    Public Sub NewStoryEmptiesTheBox()
        ' Each action first shows a reminder, answered with OK, before doing its own work.
        Story.Text = "Once upon a time"
        Assert.Equal({"Remember..."}, Answering(Press(Main, "btnClear"), OK))
        Assert.Equal("", Story.Text)
        Story.Text = "Once upon a time"
        ' (0, 0) is the first item of the first menu, the menu twin of btnClear.
        Assert.Equal({"Remember..."}, Answering(Choose(Main, 0, 0), OK))
        Assert.Equal("", Story.Text)
    End Sub

    <Fact>
    Public Sub OpenStoryFillsTheBoxWithTheFileAndCancelLeavesIt()
        File.WriteAllLines(StoryFile, {"Once upon a time", "The end"})
        ' The full path is typed into the name box, so the dialog's starting folder does not
        ' matter.
        Assert.Equal({"Remember...", "Open"}, Answering(Press(Main, "btnOpen"), OK, Reply("Open", StoryFile)))
        ' Every line read comes back with a CRLF, the last included.
        Assert.Equal("Once upon a time" & vbCrLf & "The end" & vbCrLf, Story.Text)
        Assert.Equal({"Remember...", "Open"}, Answering(Choose(Main, 0, 1), OK, Reply("Cancel")))
        Assert.Equal("Once upon a time" & vbCrLf & "The end" & vbCrLf, Story.Text)
        ' An empty file gives an empty story, and each open closes the file for the next.
        File.WriteAllText(StoryFile, "")
        For Each open In {Press(Main, "btnOpen"), Choose(Main, 0, 1)}
            ' The box is refilled before each open, so an empty box shows that the open replaced
            ' it.
            Story.Text = "Once upon a time"
            Assert.Equal({"Remember...", "Open"}, Answering(open, OK, Reply("Open", StoryFile)))
            Assert.Equal("", Story.Text)
        Next
    End Sub

    <Fact>
    Public Sub SaveStoryWritesTheBoxToTheFile()
        Story.Text = "Once upon a time" & vbCrLf & "The end"
        Assert.Equal({"Remember...", "Save As"}, Answering(Press(Main, "btnSave"), OK, Reply("Save", StoryFile)))
        ' The saved file holds the box text followed by one CRLF.
        Assert.Equal(Story.Text & vbCrLf, File.ReadAllText(StoryFile))
        ' Deleting the file between saves shows that the menu save writes it anew.
        File.Delete(StoryFile)
        Assert.Equal({"Remember...", "Save As"}, Answering(Choose(Main, 0, 2), OK, Reply("Save", StoryFile)))
        Assert.Equal(Story.Text & vbCrLf, File.ReadAllText(StoryFile))
    End Sub

    <Fact>
    Public Sub ReadStoryHasTheChosenCharacterReadTheBox()
        Dim output As New StringWriter
        Dim before = Console.Out
        ' Each reading step is checked by the line it writes to the console. Finally restores the
        ' console even when an assert fails.
        Console.SetOut(output)
        Try
            Story.Text = "Once upon a time"
            Assert.Equal({"Remember..."}, Answering(Press(Main, "btnRead"), OK))
            ' Switching characters between the two reads is expected to unload the first one
            ' before the second loads.
            CType(Main.Controls("cboAgent"), ComboBox).SelectedItem = "Genie"
            Story.Text = "The end"
            Assert.Equal({"Remember..."}, Answering(Choose(Main, 0, 3), OK))
        Finally
            Console.SetOut(before)
        End Try
        ' The expected lines for one reading: the character's .acs file under InstallDir, its own
        ' screen position, and the text spoken.
        Dim reading = Function(name As String, position As String, text As String) {name & ": Load " & Main.InstallDir & name & ".acs", name & ": Show", name & ": MoveTo " & position, name & ": Play Read", name & ": Speak " & text, name & ": Play ReadReturn", name & ": Hide"}
        ' RemoveEmptyEntries drops the empty piece after the final newline.
        Assert.Equal(reading("Merlin", "450,250", "Once upon a time").Concat({"Merlin: Unload"}).Concat(reading("Genie", "400,175", "The end")), output.ToString().Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries))
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        Press(Main, "btnExit")()
        Assert.True(Main.IsDisposed)
        ' Main is already disposed, so a new window tests the Exit menu item.
        Dim again = Start()
        Choose(again, 0, 4)()
        Assert.True(again.IsDisposed)
    End Sub

    <Fact>
    Public Sub RegistrationWritesTheCodeAndTheReminderStays()
        Assert.Equal({"Registration Code", "Thank You!"}, Answering(Choose(Main, 1, 1), Reply("OK", "11111-1111111-11111"), OK))
        Assert.Equal({"11111-1111111-11111"}, File.ReadAllLines(KeyIni))
        ' A window started after registration still shows the reminder.
        Assert.Equal({"Remember..."}, Answering(Press(Start(), "btnClear"), OK))
        ' With a blank code, only the code dialog shows, and key.ini keeps the earlier code.
        Assert.Equal({"Registration Code"}, Answering(Choose(Main, 1, 1), Reply("OK", "")))
        Assert.Equal({"11111-1111111-11111"}, File.ReadAllLines(KeyIni))
    End Sub

    <Fact>
    Public Sub OnlineSupportAsksTheBrowserForTheSupportPage()
        Assert.Equal("http://www.belmemex.net/mystoryteller/support", BrowserAddress(Choose(Main, 1, 0)))
    End Sub

    <Fact>
    Public Sub DownloadStoriesAsksTheBrowserForTheDownloadPage()
        Assert.Equal("http://www.belmemex.net/mystoryteller", BrowserAddress(Choose(Main, 1, 2)))
    End Sub

    <Fact>
    Public Sub AboutShowsTheRegistrationStateAndLinksToTheWebPage()
        Choose(Main, 1, 3)()
        ' Single also checks that exactly one about form is open.
        Dim about = Application.OpenForms.OfType(Of Stories.frmAbout).Single()
        Assert.Equal("NOT YET REGISTERED", about.Controls("lblIsRegistered").Text)
        Dim link = CType(about.Controls("lnkPrinoNo"), LinkLabel)
        ' OnLinkClicked is protected, so it is called by reflection with the first link, the same
        ' handler a click reaches.
        Assert.Equal("http://www.examplestudio.example", BrowserAddress(Sub() GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})))
        Press(about, "btnOK")()
        Assert.True(about.IsDisposed)
    End Sub
End Class
