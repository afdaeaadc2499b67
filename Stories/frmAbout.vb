Public Class frmAbout
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ends in a backslash so "key.ini" can be appended directly.
    ''' </summary>
    Public InstallDir = Environ("SYSTEMDRIVE") + "\Program Files\PrinoNo Innovations\My Story Teller\"

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private Sub lnkPrinoNo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkPrinoNo.LinkClicked

        Dim ExplorerPath As String

        'run explorer to visit our webpage
        ExplorerPath = Environ("ProgramFiles") + "\Internet Explorer\iexplore.exe http://www.examplestudio.example"
        Shell(ExplorerPath, AppWinStyle.MaximizedFocus)

    End Sub

    ''' <summary>
    ''' The label keeps its designer text "NOT YET REGISTERED" unless a line matches, and a match is
    ''' never undone, so one matching line anywhere in key.ini is enough.
    ''' </summary>
    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim KeyLine

        'get the registration info from this user's computer
        FileOpen(9, InstallDir & "key.ini", OpenMode.Input, OpenAccess.Read)

        'read the response input and determine if registered
        Do While EOF(9) = False
            ' LineInput drops the line ending, so the rest of the line must match a key exactly,
            ' spaces included.
            KeyLine = LineInput(9)
            If KeyLine = "REGISTRATION-KEY-1" Then
                lblIsRegistered.Text = "REGISTERED"
            ElseIf KeyLine = "REGISTRATION-KEY-2" Then
                lblIsRegistered.Text = "REGISTERED"
            ElseIf KeyLine = "REGISTRATION-KEY-3" Then
                lblIsRegistered.Text = "REGISTERED"
            ElseIf KeyLine = "REGISTRATION-KEY-4" Then
                lblIsRegistered.Text = "REGISTERED"
            ElseIf KeyLine = "REGISTRATION-KEY-5" Then
                lblIsRegistered.Text = "REGISTERED"
            End If
        Loop

        'close files in use
        FileClose(9)

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Close()

    End Sub

End Class
