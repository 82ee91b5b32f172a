Partial Class frmPreferences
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
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents txtRemoteIP As System.Windows.Forms.TextBox
    Friend WithEvents txtRemotePort As System.Windows.Forms.TextBox
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtRemotePath As System.Windows.Forms.TextBox
    Friend WithEvents chkAutoLoadXML As System.Windows.Forms.CheckBox
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents lblXBoxNick As System.Windows.Forms.Label
    Friend WithEvents lblXboxNickCaption As System.Windows.Forms.Label
    Friend WithEvents cmdAutoDetect As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPreferences))
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.txtRemoteIP = New System.Windows.Forms.TextBox
        Me.txtRemotePort = New System.Windows.Forms.TextBox
        Me.txtUsername = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtRemotePath = New System.Windows.Forms.TextBox
        Me.chkAutoLoadXML = New System.Windows.Forms.CheckBox
        Me.cmdAutoDetect = New System.Windows.Forms.Button
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.lblXboxNickCaption = New System.Windows.Forms.Label
        Me.lblXBoxNick = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cmdSave
        '
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSave.Location = New System.Drawing.Point(208, 200)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(56, 23)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "Save"
        '
        'cmdCancel
        '
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancel.Location = New System.Drawing.Point(272, 200)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(56, 23)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        '
        'txtRemoteIP
        '
        Me.txtRemoteIP.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemoteIP.Location = New System.Drawing.Point(96, 40)
        Me.txtRemoteIP.Name = "txtRemoteIP"
        Me.txtRemoteIP.Size = New System.Drawing.Size(192, 20)
        Me.txtRemoteIP.TabIndex = 2
        Me.txtRemoteIP.Text = "192.168.0.1"
        '
        'txtRemotePort
        '
        Me.txtRemotePort.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemotePort.Location = New System.Drawing.Point(96, 64)
        Me.txtRemotePort.Name = "txtRemotePort"
        Me.txtRemotePort.Size = New System.Drawing.Size(48, 20)
        Me.txtRemotePort.TabIndex = 3
        Me.txtRemotePort.Text = "21"
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(96, 120)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(88, 20)
        Me.txtUsername.TabIndex = 4
        Me.txtUsername.Text = "xbox"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(96, 144)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(88, 20)
        Me.txtPassword.TabIndex = 5
        Me.txtPassword.Text = "xbox"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "XBOX IP"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Port"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(24, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Username"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(24, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 16)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Password"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(272, 120)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 16)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Remote Path"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemotePath
        '
        Me.txtRemotePath.Location = New System.Drawing.Point(96, 88)
        Me.txtRemotePath.Name = "txtRemotePath"
        Me.txtRemotePath.Size = New System.Drawing.Size(136, 20)
        Me.txtRemotePath.TabIndex = 11
        Me.txtRemotePath.Text = "C:"
        '
        'chkAutoLoadXML
        '
        Me.chkAutoLoadXML.Location = New System.Drawing.Point(96, 168)
        Me.chkAutoLoadXML.Name = "chkAutoLoadXML"
        Me.chkAutoLoadXML.Size = New System.Drawing.Size(216, 24)
        Me.chkAutoLoadXML.TabIndex = 13
        Me.chkAutoLoadXML.Text = "Auto Load XML from XBOX at Startup"
        '
        'cmdAutoDetect
        '
        Me.cmdAutoDetect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAutoDetect.Location = New System.Drawing.Point(16, 200)
        Me.cmdAutoDetect.Name = "cmdAutoDetect"
        Me.cmdAutoDetect.Size = New System.Drawing.Size(136, 23)
        Me.cmdAutoDetect.TabIndex = 14
        Me.cmdAutoDetect.Text = "Auto-Detect Weltera"
        '
        'Timer
        '
        Me.Timer.Interval = 1000
        '
        'lblXboxNickCaption
        '
        Me.lblXboxNickCaption.Location = New System.Drawing.Point(40, 16)
        Me.lblXboxNickCaption.Name = "lblXboxNickCaption"
        Me.lblXboxNickCaption.Size = New System.Drawing.Size(96, 16)
        Me.lblXboxNickCaption.TabIndex = 15
        Me.lblXboxNickCaption.Text = "XBOX Nickname:"
        Me.lblXboxNickCaption.Visible = False
        '
        'lblXBoxNick
        '
        Me.lblXBoxNick.Location = New System.Drawing.Point(136, 16)
        Me.lblXBoxNick.Name = "lblXBoxNick"
        Me.lblXBoxNick.Size = New System.Drawing.Size(176, 16)
        Me.lblXBoxNick.TabIndex = 16
        Me.lblXBoxNick.Text = "Label7"
        Me.lblXBoxNick.Visible = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(240, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Example: ( C: )"
        '
        'frmPreferences
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(360, 229)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblXBoxNick)
        Me.Controls.Add(Me.lblXboxNickCaption)
        Me.Controls.Add(Me.cmdAutoDetect)
        Me.Controls.Add(Me.chkAutoLoadXML)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtRemotePath)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtUsername)
        Me.Controls.Add(Me.txtRemotePort)
        Me.Controls.Add(Me.txtRemoteIP)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPreferences"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preferences"
        Me.ResumeLayout(False)

    End Sub

End Class
