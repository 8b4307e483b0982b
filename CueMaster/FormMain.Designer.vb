<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents NewPlayListcmd As System.Windows.Forms.Button
    Friend WithEvents SetupPlayListcmd As System.Windows.Forms.Button
    Friend WithEvents HouseMusiccmd As System.Windows.Forms.Button
    Friend WithEvents HouseMusicDrivecmd As System.Windows.Forms.Button
    Friend WithEvents Recordcmd As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.NewPlayListcmd = New System.Windows.Forms.Button
        Me.SetupPlayListcmd = New System.Windows.Forms.Button
        Me.HouseMusiccmd = New System.Windows.Forms.Button
        Me.HouseMusicDrivecmd = New System.Windows.Forms.Button
        Me.Recordcmd = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'NewPlayListcmd
        '
        Me.NewPlayListcmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.NewPlayListcmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NewPlayListcmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewPlayListcmd.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.NewPlayListcmd.Location = New System.Drawing.Point(8, 8)
        Me.NewPlayListcmd.Name = "NewPlayListcmd"
        Me.NewPlayListcmd.Size = New System.Drawing.Size(232, 32)
        Me.NewPlayListcmd.TabIndex = 0
        Me.NewPlayListcmd.Text = "New Playlist"
        '
        'SetupPlayListcmd
        '
        Me.SetupPlayListcmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.SetupPlayListcmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SetupPlayListcmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetupPlayListcmd.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SetupPlayListcmd.Location = New System.Drawing.Point(8, 48)
        Me.SetupPlayListcmd.Name = "SetupPlayListcmd"
        Me.SetupPlayListcmd.Size = New System.Drawing.Size(232, 32)
        Me.SetupPlayListcmd.TabIndex = 1
        Me.SetupPlayListcmd.Text = "Setup Playlist"
        '
        'HouseMusiccmd
        '
        Me.HouseMusiccmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.HouseMusiccmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.HouseMusiccmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HouseMusiccmd.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.HouseMusiccmd.Location = New System.Drawing.Point(8, 88)
        Me.HouseMusiccmd.Name = "HouseMusiccmd"
        Me.HouseMusiccmd.Size = New System.Drawing.Size(232, 32)
        Me.HouseMusiccmd.TabIndex = 2
        Me.HouseMusiccmd.Text = "House Music"
        '
        'HouseMusicDrivecmd
        '
        Me.HouseMusicDrivecmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.HouseMusicDrivecmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.HouseMusicDrivecmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HouseMusicDrivecmd.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.HouseMusicDrivecmd.Location = New System.Drawing.Point(8, 128)
        Me.HouseMusicDrivecmd.Name = "HouseMusicDrivecmd"
        Me.HouseMusicDrivecmd.Size = New System.Drawing.Size(232, 32)
        Me.HouseMusicDrivecmd.TabIndex = 3
        Me.HouseMusicDrivecmd.Text = "House Music Drive"
        '
        'Recordcmd
        '
        Me.Recordcmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.Recordcmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Recordcmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Recordcmd.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Recordcmd.Location = New System.Drawing.Point(8, 168)
        Me.Recordcmd.Name = "Recordcmd"
        Me.Recordcmd.Size = New System.Drawing.Size(232, 32)
        Me.Recordcmd.TabIndex = 4
        Me.Recordcmd.Text = "Record"
        '
        'FormMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.ClientSize = New System.Drawing.Size(248, 208)
        Me.Controls.Add(Me.Recordcmd)
        Me.Controls.Add(Me.HouseMusicDrivecmd)
        Me.Controls.Add(Me.HouseMusiccmd)
        Me.Controls.Add(Me.SetupPlayListcmd)
        Me.Controls.Add(Me.NewPlayListcmd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FormMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CueMaster"
        Me.ResumeLayout(False)

    End Sub

End Class
