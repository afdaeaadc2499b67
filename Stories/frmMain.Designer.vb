Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents dlgOpenStory As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtStory As System.Windows.Forms.TextBox
    Friend WithEvents dlgSaveStory As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Agent1 As AxAgentObjects.AxAgent
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents btnRead As System.Windows.Forms.Button
    Friend WithEvents itmSaveStory As System.Windows.Forms.MenuItem
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents itmOpenStory As System.Windows.Forms.MenuItem
    Friend WithEvents cboAgent As System.Windows.Forms.ComboBox
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents itmNewStory As System.Windows.Forms.MenuItem
    Friend WithEvents itmFile As System.Windows.Forms.MenuItem
    Friend WithEvents itmHelp As System.Windows.Forms.MenuItem
    Friend WithEvents itmSupport As System.Windows.Forms.MenuItem
    Friend WithEvents tbrmain As System.Windows.Forms.ToolBar
    Friend WithEvents itmRegister As System.Windows.Forms.MenuItem
    Friend WithEvents itemDownload As System.Windows.Forms.MenuItem
    Friend WithEvents itmAbout As System.Windows.Forms.MenuItem
    Friend WithEvents itmReadStory As System.Windows.Forms.MenuItem
    Friend WithEvents itmExit As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.txtStory = New System.Windows.Forms.TextBox()
        Me.dlgOpenStory = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSaveStory = New System.Windows.Forms.SaveFileDialog()
        Me.Agent1 = New AxAgentObjects.AxAgent()
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.btnRead = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.cboAgent = New System.Windows.Forms.ComboBox()
        Me.mnuMain = New System.Windows.Forms.MainMenu()
        Me.itmFile = New System.Windows.Forms.MenuItem()
        Me.itmNewStory = New System.Windows.Forms.MenuItem()
        Me.itmOpenStory = New System.Windows.Forms.MenuItem()
        Me.itmSaveStory = New System.Windows.Forms.MenuItem()
        Me.itmReadStory = New System.Windows.Forms.MenuItem()
        Me.itmExit = New System.Windows.Forms.MenuItem()
        Me.itmHelp = New System.Windows.Forms.MenuItem()
        Me.itmSupport = New System.Windows.Forms.MenuItem()
        Me.itmRegister = New System.Windows.Forms.MenuItem()
        Me.itemDownload = New System.Windows.Forms.MenuItem()
        Me.itmAbout = New System.Windows.Forms.MenuItem()
        Me.tbrmain = New System.Windows.Forms.ToolBar()
        CType(Me.Agent1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtStory
        '
        Me.txtStory.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(255, Byte))
        Me.txtStory.Font = New System.Drawing.Font("Comic Sans MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStory.Location = New System.Drawing.Point(8, 0)
        Me.txtStory.Multiline = True
        Me.txtStory.Name = "txtStory"
        Me.txtStory.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStory.Size = New System.Drawing.Size(608, 368)
        Me.txtStory.TabIndex = 6
        Me.txtStory.Text = ""
        '
        'dlgSaveStory
        '
        Me.dlgSaveStory.FileName = "doc1"
        '
        'Agent1
        '
        Me.Agent1.Enabled = True
        Me.Agent1.Location = New System.Drawing.Point(200, 232)
        Me.Agent1.Name = "Agent1"
        Me.Agent1.OcxState = CType(resources.GetObject("Agent1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Agent1.Size = New System.Drawing.Size(32, 32)
        Me.Agent1.TabIndex = 0
        '
        'btnOpen
        '
        Me.btnOpen.BackColor = System.Drawing.Color.Teal
        Me.btnOpen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOpen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOpen.Font = New System.Drawing.Font("Comic Sans MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.ForeColor = System.Drawing.Color.White
        Me.btnOpen.Location = New System.Drawing.Point(200, 380)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(104, 24)
        Me.btnOpen.TabIndex = 2
        Me.btnOpen.Text = "Open story"
        '
        'btnRead
        '
        Me.btnRead.BackColor = System.Drawing.Color.Purple
        Me.btnRead.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRead.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRead.Font = New System.Drawing.Font("Comic Sans MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRead.ForeColor = System.Drawing.Color.White
        Me.btnRead.Location = New System.Drawing.Point(408, 380)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(104, 24)
        Me.btnRead.TabIndex = 4
        Me.btnRead.Text = "Read story"
        '
        'btnClear
        '
        Me.btnClear.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(192, Byte), CType(0, Byte))
        Me.btnClear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClear.Font = New System.Drawing.Font("Comic Sans MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.ForeColor = System.Drawing.Color.White
        Me.btnClear.Location = New System.Drawing.Point(96, 380)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(104, 24)
        Me.btnClear.TabIndex = 1
        Me.btnClear.Text = "New story"
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(0, Byte), CType(0, Byte))
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("Comic Sans MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Location = New System.Drawing.Point(512, 380)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(104, 24)
        Me.btnExit.TabIndex = 5
        Me.btnExit.Text = "Exit"
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Navy
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Comic Sans MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Location = New System.Drawing.Point(304, 380)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(104, 24)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "Save story"
        '
        'cboAgent
        '
        Me.cboAgent.Font = New System.Drawing.Font("Comic Sans MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAgent.Items.AddRange(New Object() {"Merlin", "Genie", "Peedy", "Robby"})
        Me.cboAgent.Location = New System.Drawing.Point(8, 378)
        Me.cboAgent.Name = "cboAgent"
        Me.cboAgent.Size = New System.Drawing.Size(80, 28)
        Me.cboAgent.TabIndex = 0
        Me.cboAgent.Text = "Merlin"
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.itmFile, Me.itmHelp})
        '
        'itmFile
        '
        Me.itmFile.Index = 0
        Me.itmFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.itmNewStory, Me.itmOpenStory, Me.itmSaveStory, Me.itmReadStory, Me.itmExit})
        Me.itmFile.Text = "&File"
        '
        'itmNewStory
        '
        Me.itmNewStory.Index = 0
        Me.itmNewStory.Text = "&New story"
        '
        'itmOpenStory
        '
        Me.itmOpenStory.Index = 1
        Me.itmOpenStory.Text = "&Open story"
        '
        'itmSaveStory
        '
        Me.itmSaveStory.Index = 2
        Me.itmSaveStory.Text = "&Save story"
        '
        'itmReadStory
        '
        Me.itmReadStory.Index = 3
        Me.itmReadStory.Text = "&Read story"
        '
        'itmExit
        '
        Me.itmExit.Index = 4
        Me.itmExit.Text = "E&xit"
        '
        'itmHelp
        '
        Me.itmHelp.Index = 1
        Me.itmHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.itmSupport, Me.itmRegister, Me.itemDownload, Me.itmAbout})
        Me.itmHelp.Text = "&Help"
        '
        'itmSupport
        '
        Me.itmSupport.Index = 0
        Me.itmSupport.Text = "O&nline support"
        '
        'itmRegister
        '
        Me.itmRegister.Index = 1
        Me.itmRegister.Text = "&Enter registration code"
        '
        'itemDownload
        '
        Me.itemDownload.Index = 2
        Me.itemDownload.Text = "&Download stories"
        '
        'itmAbout
        '
        Me.itmAbout.Index = 3
        Me.itmAbout.Text = "&About this program"
        '
        'tbrmain
        '
        Me.tbrmain.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tbrmain.DropDownArrows = True
        Me.tbrmain.Location = New System.Drawing.Point(0, 372)
        Me.tbrmain.Name = "tbrmain"
        Me.tbrmain.ShowToolTips = True
        Me.tbrmain.Size = New System.Drawing.Size(626, 39)
        Me.tbrmain.TabIndex = 13
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(8, 19)
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(626, 411)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.cboAgent, Me.txtStory, Me.Agent1, Me.btnExit, Me.btnRead, Me.btnSave, Me.btnOpen, Me.btnClear, Me.tbrmain})
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.mnuMain
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "My Story Teller"
        CType(Me.Agent1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
