<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblIsRegistered As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label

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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAbout))
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lnkPrinoNo = New System.Windows.Forms.LinkLabel
        Me.lblRegistration = New System.Windows.Forms.Label
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.lblIsRegistered = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(88, 152)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Comic Sans MS", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(232, 32)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "My Story Teller"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lnkPrinoNo
        '
        Me.lnkPrinoNo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkPrinoNo.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkPrinoNo.Location = New System.Drawing.Point(8, 72)
        Me.lnkPrinoNo.Name = "lnkPrinoNo"
        Me.lnkPrinoNo.Size = New System.Drawing.Size(227, 16)
        Me.lnkPrinoNo.TabIndex = 2
        Me.lnkPrinoNo.TabStop = True
        Me.lnkPrinoNo.Text = "www.examplestudio.example"
        Me.lnkPrinoNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRegistration
        '
        Me.lblRegistration.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegistration.Location = New System.Drawing.Point(8, 104)
        Me.lblRegistration.Name = "lblRegistration"
        Me.lblRegistration.Size = New System.Drawing.Size(232, 16)
        Me.lblRegistration.TabIndex = 3
        Me.lblRegistration.Text = "This product is "
        Me.lblRegistration.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCopyright
        '
        Me.lblCopyright.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyright.Location = New System.Drawing.Point(26, 40)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(192, 32)
        Me.lblCopyright.TabIndex = 4
        Me.lblCopyright.Text = "© 2004, Example Studio.  All Rights Reserved."
        Me.lblCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIsRegistered
        '
        Me.lblIsRegistered.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIsRegistered.Location = New System.Drawing.Point(16, 120)
        Me.lblIsRegistered.Name = "lblIsRegistered"
        Me.lblIsRegistered.Size = New System.Drawing.Size(224, 24)
        Me.lblIsRegistered.TabIndex = 5
        Me.lblIsRegistered.Text = "NOT YET REGISTERED"
        Me.lblIsRegistered.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmAbout
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(248, 183)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblIsRegistered, Me.lblCopyright, Me.lblRegistration, Me.lnkPrinoNo, Me.lblTitle, Me.btnOK})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAbout"
        Me.Text = "About My Story Teller"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblRegistration As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lnkPrinoNo As System.Windows.Forms.LinkLabel
End Class
