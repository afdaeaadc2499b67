''' <summary>
''' Lets the user type, open and save plain-text story files and have an animated agent character
''' read the text aloud. A reminder dialog appears before most actions while Counter is 1. The load
''' handler sets Counter to 1 and drops it to 0 when any line in key.ini matches one of the accepted
''' codes. The Register item writes a new code into that file, which is only checked on the next
''' load. AgentName, chosen in the combo box, decides which .acs file the read handlers load, and
''' Loaded and LoadedAgentName track the character currently loaded so it can be unloaded before the
''' next one.
''' </summary>
Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public FileName
    ''' <summary>
    ''' Install folder built from the system drive; both key.ini and the character .acs files are
    ''' looked up here.
    ''' </summary>
    Public InstallDir = Environ("SYSTEMDRIVE") & "\Program Files\PrinoNo Innovations\My Story Teller\"
    Public DataPath
    Public MSAgent
    Public AgentName
    ''' <summary>
    ''' Loaded and LoadedAgentName persist between read requests so the previously loaded character
    ''' can be unloaded first.
    ''' </summary>
    Public Loaded As Boolean = False
    Public LoadedAgentName
    Public StoryText As String
    ''' <summary>
    ''' 1 means the reminder dialog is shown before actions, 0 means a matching code was found in
    ''' key.ini.
    ''' </summary>
    Public Counter As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Starts with the reminder on and a default character, so reading works before the combo
        ' box is ever touched.
        Counter = 1
        AgentName = "Merlin"


        ' File number 4 is also used by itmRegister_Click; key.ini must exist under InstallDir for
        ' this open to succeed.
        FileOpen(4, InstallDir & "key.ini", OpenMode.Input, OpenAccess.Read, OpenShare.Default)
        Dim RegCode As Object
        ' Every line is compared, so a matching code on any line counts; lines that match nothing
        ' leave Counter as it is.
        Do Until EOF(4)
            RegCode = LineInput(4)
            If RegCode = "12354-1423546-94921" Then
                Counter = 0
            ElseIf RegCode = "34566-1346094-87246" Then
                Counter = 0
            ElseIf RegCode = "98762-2357909-23874" Then
                Counter = 0
            ElseIf RegCode = "58671-9314234-67000" Then
                Counter = 0
            ElseIf RegCode = "04351-4334213-01023" Then
                Counter = 0
            End If
        Loop
        FileClose(4)
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        If Counter = 1 Then MessageBox.Show("Please register this product to make this annoying window go away!", "Remember...", MessageBoxButtons.OK, MessageBoxIcon.Information)

        ' Clearing FileName along with the text means the next save always asks for a name through
        ' the dialog.
        txtStory.Text = ""
        FileName = ""
    End Sub


    Private Sub itmNewStory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmNewStory.Click
        If Counter = 1 Then MessageBox.Show("Please register this product to make this annoying window go away!", "Remember...", MessageBoxButtons.OK, MessageBoxIcon.Information)

        txtStory.Text = ""
        FileName = ""
    End Sub


    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        If Counter = 1 Then MessageBox.Show("Please register this product to make this annoying window go away!", "Remember...", MessageBoxButtons.OK, MessageBoxIcon.Information)

        dlgOpenStory.Filter = "Story files (*.sto)|*.sto"
        If dlgOpenStory.ShowDialog() <> DialogResult.OK Then Exit Sub
        FileName = dlgOpenStory.FileName
        If FileName = "" Then Exit Sub
        ' File number 2 is used only for reading stories, so it never clashes with the save or
        ' key.ini handles.
        FileOpen(2, FileName, OpenMode.Input, OpenAccess.Read, OpenShare.Default)
        txtStory.Text = ""
        Do Until EOF(2)
            ' LineInput strips each line ending, so vbCrLf is added back; a file with lines A and
            ' B becomes "A" & vbCrLf & "B" & vbCrLf in the box.
            txtStory.Text = txtStory.Text & LineInput(2) & vbCrLf
        Loop
        FileClose(2)
    End Sub

    Private Sub itmOpenStory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmOpenStory.Click
        If Counter = 1 Then MessageBox.Show("Please register this product to make this annoying window go away!", "Remember...", MessageBoxButtons.OK, MessageBoxIcon.Information)

        dlgOpenStory.Filter = "Story files (*.sto)|*.sto"
        If dlgOpenStory.ShowDialog() <> DialogResult.OK Then Exit Sub
        FileName = dlgOpenStory.FileName
        If FileName = "" Then Exit Sub
        FileOpen(2, FileName, OpenMode.Input, OpenAccess.Read, OpenShare.Default)
        txtStory.Text = ""
        Do Until EOF(2)
            txtStory.Text = txtStory.Text & LineInput(2) & vbCrLf
        Loop
        FileClose(2)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Counter = 1 Then MessageBox.Show("Please register this product to make this annoying window go away!", "Remember...", MessageBoxButtons.OK, MessageBoxIcon.Information)

        dlgSaveStory.Filter = "Story files (*.sto)|*.sto"
        If dlgSaveStory.ShowDialog() <> DialogResult.OK Then Exit Sub
        FileName = dlgSaveStory.FileName
        If FileName = "" Then Exit Sub
        ' Output mode replaces any existing file, and PrintLine writes the whole text followed by
        ' one line ending.
        FileOpen(3, FileName, OpenMode.Output, OpenAccess.Write, OpenShare.Default)
        PrintLine(3, txtStory.Text)
        FileClose(3)
    End Sub

    Private Sub itmSaveStory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmSaveStory.Click
        If Counter = 1 Then MessageBox.Show("Please register this product to make this annoying window go away!", "Remember...", MessageBoxButtons.OK, MessageBoxIcon.Information)

        dlgSaveStory.Filter = "Story files (*.sto)|*.sto"
        If dlgSaveStory.ShowDialog() <> DialogResult.OK Then Exit Sub
        FileName = dlgSaveStory.FileName
        If FileName = "" Then Exit Sub
        FileOpen(3, FileName, OpenMode.Output, OpenAccess.Write, OpenShare.Default)
        PrintLine(3, txtStory.Text)
        FileClose(3)
    End Sub

    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click
        If Counter = 1 Then MessageBox.Show("Please register this product to make this annoying window go away!", "Remember...", MessageBoxButtons.OK, MessageBoxIcon.Information)

        ' For the default character this gives InstallDir & "Merlin.acs".
        DataPath = InstallDir & AgentName & ".acs"
        ' From here on, any failing step, such as a missing .acs file or an unknown animation, is
        ' skipped and the next line runs.
        On Error Resume Next
        ' Unloading first frees the character id, so loading the same name again on a second read
        ' does not clash.
        If Loaded = True Then Agent1.Characters.Unload(LoadedAgentName)
        Agent1.Characters.Load(AgentName, DataPath)
        Loaded = True
        LoadedAgentName = AgentName
        MSAgent = Agent1.Characters.Item(AgentName)
        ' &H409 is the US English language id used for the character's speech.
        MSAgent.LanguageID = &H409
        ' Clears only the value-1 flag of the balloon style and keeps the other flags as they
        ' were.
        MSAgent.Balloon.Style = MSAgent.Balloon.Style And (Not 1)
        StoryText = txtStory.Text
        ' These requests run in this order, so the character appears, moves, reads, returns and
        ' then hides.
        MSAgent.Show()
        MSAgent.MoveTo(450, 250)
        MSAgent.Play("Read")
        MSAgent.Speak(StoryText)
        MSAgent.Play("ReadReturn")
        MSAgent.Hide()

    End Sub

    Private Sub itmReadStory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmReadStory.Click
        If Counter = 1 Then MessageBox.Show("Please register this product to make this annoying window go away!", "Remember...", MessageBoxButtons.OK, MessageBoxIcon.Information)

        DataPath = InstallDir & AgentName & ".acs"
        On Error Resume Next
        If Loaded = True Then Agent1.Characters.Unload(LoadedAgentName)
        Agent1.Characters.Load(AgentName, DataPath)
        Loaded = True
        LoadedAgentName = AgentName
        MSAgent = Agent1.Characters.Item(AgentName)
        MSAgent.LanguageID = &H409
        MSAgent.Balloon.Style = MSAgent.Balloon.Style And (Not 1)
        StoryText = txtStory.Text
        MSAgent.Show()
        ' Same sequence as btnRead_Click, except the character moves to (400, 175) instead of
        ' (450, 250).
        MSAgent.MoveTo(400, 175)
        MSAgent.Play("Read")
        MSAgent.Speak(StoryText)
        MSAgent.Play("ReadReturn")
        MSAgent.Hide()

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub itmExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmExit.Click
        Me.Close()
    End Sub


    Private Sub cboAgent_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAgent.SelectedIndexChanged
        ' Takes effect on the next read, when the old character is unloaded and this one is
        ' loaded.
        AgentName = cboAgent.Text
    End Sub

    Private Sub itmSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmSupport.Click
        ' Shell starts the browser with the support page address as its argument, opening it
        ' maximized and focused.
        Shell(Environ("ProgramFiles") & "\Internet Explorer\iexplore.exe http://www.belmemex.net/mystoryteller/support", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub itmRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmRegister.Click
        ' InputBox returns an empty string on Cancel, so cancelling leaves key.ini untouched.
        Dim RegCode = InputBox("Enter registration code", "Registration Code")
        If RegCode = "" Then Exit Sub
        ' Output mode overwrites key.ini, so only the latest code is kept, and Counter stays
        ' unchanged until the next load reads the file.
        FileOpen(4, InstallDir & "key.ini", OpenMode.Output, OpenAccess.Write, OpenShare.Default)
        PrintLine(4, RegCode)
        FileClose(4)
        MessageBox.Show("Please restart the program for the registration to take effect.", "Thank You!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    Private Sub itemDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemDownload.Click
        Shell(Environ("ProgramFiles") & "\Internet Explorer\iexplore.exe http://www.belmemex.net/mystoryteller", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub itmAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmAbout.Click
        ' A new instance is created on every click, so repeated clicks open several About windows.
        Dim frmAbout As New frmAbout
        frmAbout.Show()
    End Sub

End Class
