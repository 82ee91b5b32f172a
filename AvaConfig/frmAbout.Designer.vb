Partial Class frmAbout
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
  Friend WithEvents lblAppName As System.Windows.Forms.Label
  Friend WithEvents lblVersionInfo As System.Windows.Forms.Label
  Friend WithEvents lblProps As System.Windows.Forms.Label
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAbout))
    Me.lblAppName = New System.Windows.Forms.Label
    Me.lblVersionInfo = New System.Windows.Forms.Label
    Me.lblProps = New System.Windows.Forms.Label
    Me.cmdOk = New System.Windows.Forms.Button
    Me.PictureBox1 = New System.Windows.Forms.PictureBox
    Me.lblAvaVersionInfo = New System.Windows.Forms.Label
    Me.SuspendLayout()
    '
    'lblAppName
    '
    Me.lblAppName.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblAppName.Location = New System.Drawing.Point(16, 16)
    Me.lblAppName.Name = "lblAppName"
    Me.lblAppName.Size = New System.Drawing.Size(312, 48)
    Me.lblAppName.TabIndex = 0
    Me.lblAppName.Text = "Application Info"
    Me.lblAppName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'lblVersionInfo
    '
    Me.lblVersionInfo.Location = New System.Drawing.Point(16, 64)
    Me.lblVersionInfo.Name = "lblVersionInfo"
    Me.lblVersionInfo.Size = New System.Drawing.Size(312, 13)
    Me.lblVersionInfo.TabIndex = 1
    Me.lblVersionInfo.Text = "Version Info"
    Me.lblVersionInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'lblProps
    '
    Me.lblProps.Location = New System.Drawing.Point(16, 104)
    Me.lblProps.Name = "lblProps"
    Me.lblProps.Size = New System.Drawing.Size(312, 13)
    Me.lblProps.TabIndex = 2
    Me.lblProps.Text = "Props"
    Me.lblProps.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'cmdOk
    '
    Me.cmdOk.Location = New System.Drawing.Point(133, 128)
    Me.cmdOk.Name = "cmdOk"
    Me.cmdOk.TabIndex = 3
    Me.cmdOk.Text = "OK"
    '
    'PictureBox1
    '
    Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
    Me.PictureBox1.Location = New System.Drawing.Point(24, 24)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
    Me.PictureBox1.TabIndex = 4
    Me.PictureBox1.TabStop = False
    '
    'lblAvaVersionInfo
    '
    Me.lblAvaVersionInfo.Location = New System.Drawing.Point(16, 80)
    Me.lblAvaVersionInfo.Name = "lblAvaVersionInfo"
    Me.lblAvaVersionInfo.Size = New System.Drawing.Size(312, 13)
    Me.lblAvaVersionInfo.TabIndex = 5
    Me.lblAvaVersionInfo.Text = "Weltera Version Info"
    Me.lblAvaVersionInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'frmAbout
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(344, 157)
    Me.ControlBox = False
    Me.Controls.Add(Me.lblAvaVersionInfo)
    Me.Controls.Add(Me.PictureBox1)
    Me.Controls.Add(Me.cmdOk)
    Me.Controls.Add(Me.lblProps)
    Me.Controls.Add(Me.lblVersionInfo)
    Me.Controls.Add(Me.lblAppName)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximumSize = New System.Drawing.Size(352, 184)
    Me.MinimumSize = New System.Drawing.Size(352, 184)
    Me.Name = "frmAbout"
    Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "About Weltera Config"
    Me.ResumeLayout(False)

  End Sub

  Friend WithEvents cmdOk As System.Windows.Forms.Button
  Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
  Friend WithEvents lblAvaVersionInfo As System.Windows.Forms.Label
End Class
