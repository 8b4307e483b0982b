Partial Class FormHouseMusic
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

    Friend WithEvents Media1CuePreviouscmd As System.Windows.Forms.Button
    Friend WithEvents Media1CueNextcmd As System.Windows.Forms.Button
    Friend WithEvents Media1Stopcmd As System.Windows.Forms.Button
    Friend WithEvents Media1Playcmd As System.Windows.Forms.Button
    Friend WithEvents CDTimer As System.Windows.Forms.Timer
    Friend WithEvents CDtxt As System.Windows.Forms.Label
    Friend WithEvents Displaycmd As System.Windows.Forms.Button
    Friend WithEvents Ejectcmd As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormHouseMusic))
        Me.CDtxt = New System.Windows.Forms.Label()
        Me.Media1CuePreviouscmd = New System.Windows.Forms.Button()
        Me.Media1CueNextcmd = New System.Windows.Forms.Button()
        Me.Media1Stopcmd = New System.Windows.Forms.Button()
        Me.Media1Playcmd = New System.Windows.Forms.Button()
        Me.Displaycmd = New System.Windows.Forms.Button()
        Me.CDTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Ejectcmd = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CDtxt
        '
        Me.CDtxt.BackColor = System.Drawing.SystemColors.ControlText
        Me.CDtxt.Font = New System.Drawing.Font("Arial Rounded MT Bold", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CDtxt.ForeColor = System.Drawing.Color.Lime
        Me.CDtxt.Location = New System.Drawing.Point(8, 8)
        Me.CDtxt.Name = "CDtxt"
        Me.CDtxt.Size = New System.Drawing.Size(296, 32)
        Me.CDtxt.TabIndex = 16
        Me.CDtxt.Text = "TRACK 1"
        '
        'Media1CuePreviouscmd
        '
        Me.Media1CuePreviouscmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.Media1CuePreviouscmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Media1CuePreviouscmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Media1CuePreviouscmd.ForeColor = System.Drawing.Color.White
        Me.Media1CuePreviouscmd.Location = New System.Drawing.Point(8, 48)
        Me.Media1CuePreviouscmd.Name = "Media1CuePreviouscmd"
        Me.Media1CuePreviouscmd.Size = New System.Drawing.Size(136, 72)
        Me.Media1CuePreviouscmd.TabIndex = 47
        Me.Media1CuePreviouscmd.Text = "<<             CUE PREVIOUS"
        '
        'Media1CueNextcmd
        '
        Me.Media1CueNextcmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.Media1CueNextcmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Media1CueNextcmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Media1CueNextcmd.ForeColor = System.Drawing.Color.White
        Me.Media1CueNextcmd.Location = New System.Drawing.Point(360, 48)
        Me.Media1CueNextcmd.Name = "Media1CueNextcmd"
        Me.Media1CueNextcmd.Size = New System.Drawing.Size(136, 72)
        Me.Media1CueNextcmd.TabIndex = 46
        Me.Media1CueNextcmd.Text = ">>         CUE      NEXT"
        '
        'Media1Stopcmd
        '
        Me.Media1Stopcmd.BackColor = System.Drawing.Color.Red
        Me.Media1Stopcmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Media1Stopcmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Media1Stopcmd.ForeColor = System.Drawing.Color.White
        Me.Media1Stopcmd.Location = New System.Drawing.Point(152, 48)
        Me.Media1Stopcmd.Name = "Media1Stopcmd"
        Me.Media1Stopcmd.Size = New System.Drawing.Size(96, 72)
        Me.Media1Stopcmd.TabIndex = 45
        Me.Media1Stopcmd.Text = "STOP"
        '
        'Media1Playcmd
        '
        Me.Media1Playcmd.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Media1Playcmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Media1Playcmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Media1Playcmd.ForeColor = System.Drawing.Color.White
        Me.Media1Playcmd.Location = New System.Drawing.Point(256, 48)
        Me.Media1Playcmd.Name = "Media1Playcmd"
        Me.Media1Playcmd.Size = New System.Drawing.Size(96, 72)
        Me.Media1Playcmd.TabIndex = 44
        Me.Media1Playcmd.Tag = "0"
        Me.Media1Playcmd.Text = "PLAY"
        '
        'Displaycmd
        '
        Me.Displaycmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.Displaycmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Displaycmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Displaycmd.ForeColor = System.Drawing.Color.White
        Me.Displaycmd.Location = New System.Drawing.Point(312, 8)
        Me.Displaycmd.Name = "Displaycmd"
        Me.Displaycmd.Size = New System.Drawing.Size(80, 32)
        Me.Displaycmd.TabIndex = 48
        Me.Displaycmd.Text = "DISP"
        '
        'CDTimer
        '
        Me.CDTimer.Enabled = True
        Me.CDTimer.Interval = 200
        '
        'Ejectcmd
        '
        Me.Ejectcmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.Ejectcmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Ejectcmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ejectcmd.ForeColor = System.Drawing.Color.White
        Me.Ejectcmd.Location = New System.Drawing.Point(400, 8)
        Me.Ejectcmd.Name = "Ejectcmd"
        Me.Ejectcmd.Size = New System.Drawing.Size(96, 32)
        Me.Ejectcmd.TabIndex = 49
        Me.Ejectcmd.Text = "EJECT"
        '
        'FormHouseMusic
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.ClientSize = New System.Drawing.Size(504, 126)
        Me.Controls.Add(Me.Ejectcmd)
        Me.Controls.Add(Me.Displaycmd)
        Me.Controls.Add(Me.Media1CuePreviouscmd)
        Me.Controls.Add(Me.Media1CueNextcmd)
        Me.Controls.Add(Me.Media1Stopcmd)
        Me.Controls.Add(Me.Media1Playcmd)
        Me.Controls.Add(Me.CDtxt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormHouseMusic"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "House Music"
        Me.ResumeLayout(False)

    End Sub

End Class
