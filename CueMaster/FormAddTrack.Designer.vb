Partial Public Class FormAddTrack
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

	Friend WithEvents Tracklbl As System.Windows.Forms.Label
	Friend WithEvents OpenFilecmd As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
	Friend WithEvents Tracktxt As System.Windows.Forms.TextBox
	Friend WithEvents TrackNametxt As System.Windows.Forms.TextBox
	Friend WithEvents TrackNamelbl As System.Windows.Forms.Label
	Friend WithEvents TrackLeveltxt As System.Windows.Forms.TextBox
	Friend WithEvents Levellbl As System.Windows.Forms.Label
	Friend WithEvents PageNumbertxt As System.Windows.Forms.TextBox
	Friend WithEvents PageNumberlbl As System.Windows.Forms.Label
	Friend WithEvents Cuelbl As System.Windows.Forms.Label
	Friend WithEvents Cancelcmd As System.Windows.Forms.Button
	Friend WithEvents Savecmd As System.Windows.Forms.Button
    Friend WithEvents Cuetxt As System.Windows.Forms.TextBox
    'Required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Tracktxt = New System.Windows.Forms.TextBox
        Me.Tracklbl = New System.Windows.Forms.Label
        Me.OpenFilecmd = New System.Windows.Forms.Button
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.TrackNametxt = New System.Windows.Forms.TextBox
        Me.TrackNamelbl = New System.Windows.Forms.Label
        Me.TrackLeveltxt = New System.Windows.Forms.TextBox
        Me.Levellbl = New System.Windows.Forms.Label
        Me.PageNumbertxt = New System.Windows.Forms.TextBox
        Me.PageNumberlbl = New System.Windows.Forms.Label
        Me.Cuetxt = New System.Windows.Forms.TextBox
        Me.Cuelbl = New System.Windows.Forms.Label
        Me.Cancelcmd = New System.Windows.Forms.Button
        Me.Savecmd = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Tracktxt
        '
        Me.Tracktxt.BackColor = System.Drawing.SystemColors.MenuText
        Me.Tracktxt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tracktxt.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tracktxt.ForeColor = System.Drawing.Color.Lime
        Me.Tracktxt.Location = New System.Drawing.Point(176, 16)
        Me.Tracktxt.Name = "Tracktxt"
        Me.Tracktxt.Size = New System.Drawing.Size(424, 24)
        Me.Tracktxt.TabIndex = 5
        Me.Tracktxt.Text = ""
        '
        'Tracklbl
        '
        Me.Tracklbl.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tracklbl.Location = New System.Drawing.Point(8, 16)
        Me.Tracklbl.Name = "Tracklbl"
        Me.Tracklbl.Size = New System.Drawing.Size(168, 24)
        Me.Tracklbl.TabIndex = 4
        Me.Tracklbl.Text = "Track:"
        '
        'OpenFilecmd
        '
        Me.OpenFilecmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.OpenFilecmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OpenFilecmd.Font = New System.Drawing.Font("Arial Narrow", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpenFilecmd.ForeColor = System.Drawing.Color.White
        Me.OpenFilecmd.Location = New System.Drawing.Point(600, 16)
        Me.OpenFilecmd.Name = "OpenFilecmd"
        Me.OpenFilecmd.Size = New System.Drawing.Size(32, 24)
        Me.OpenFilecmd.TabIndex = 6
        Me.OpenFilecmd.Text = "..."
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = "MP3's|*.mp3|Wave Files|*.wav|Window Media Audio|*.wma|All Files|*.*"
        '
        'TrackNametxt
        '
        Me.TrackNametxt.BackColor = System.Drawing.SystemColors.MenuText
        Me.TrackNametxt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TrackNametxt.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackNametxt.ForeColor = System.Drawing.Color.Lime
        Me.TrackNametxt.Location = New System.Drawing.Point(176, 48)
        Me.TrackNametxt.Name = "TrackNametxt"
        Me.TrackNametxt.Size = New System.Drawing.Size(456, 24)
        Me.TrackNametxt.TabIndex = 8
        Me.TrackNametxt.Text = ""
        '
        'TrackNamelbl
        '
        Me.TrackNamelbl.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackNamelbl.Location = New System.Drawing.Point(8, 48)
        Me.TrackNamelbl.Name = "TrackNamelbl"
        Me.TrackNamelbl.Size = New System.Drawing.Size(168, 24)
        Me.TrackNamelbl.TabIndex = 7
        Me.TrackNamelbl.Text = "Track Name:"
        '
        'TrackLeveltxt
        '
        Me.TrackLeveltxt.BackColor = System.Drawing.SystemColors.MenuText
        Me.TrackLeveltxt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TrackLeveltxt.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackLeveltxt.ForeColor = System.Drawing.Color.Lime
        Me.TrackLeveltxt.Location = New System.Drawing.Point(176, 80)
        Me.TrackLeveltxt.Name = "TrackLeveltxt"
        Me.TrackLeveltxt.Size = New System.Drawing.Size(64, 24)
        Me.TrackLeveltxt.TabIndex = 10
        Me.TrackLeveltxt.Text = "100"
        '
        'Levellbl
        '
        Me.Levellbl.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Levellbl.Location = New System.Drawing.Point(8, 80)
        Me.Levellbl.Name = "Levellbl"
        Me.Levellbl.Size = New System.Drawing.Size(168, 24)
        Me.Levellbl.TabIndex = 9
        Me.Levellbl.Text = "Track Level:"
        '
        'PageNumbertxt
        '
        Me.PageNumbertxt.BackColor = System.Drawing.SystemColors.MenuText
        Me.PageNumbertxt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PageNumbertxt.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PageNumbertxt.ForeColor = System.Drawing.Color.Lime
        Me.PageNumbertxt.Location = New System.Drawing.Point(176, 112)
        Me.PageNumbertxt.Name = "PageNumbertxt"
        Me.PageNumbertxt.Size = New System.Drawing.Size(64, 24)
        Me.PageNumbertxt.TabIndex = 12
        Me.PageNumbertxt.Text = ""
        '
        'PageNumberlbl
        '
        Me.PageNumberlbl.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PageNumberlbl.Location = New System.Drawing.Point(8, 112)
        Me.PageNumberlbl.Name = "PageNumberlbl"
        Me.PageNumberlbl.Size = New System.Drawing.Size(168, 24)
        Me.PageNumberlbl.TabIndex = 11
        Me.PageNumberlbl.Text = "Page Number:"
        '
        'Cuetxt
        '
        Me.Cuetxt.BackColor = System.Drawing.SystemColors.MenuText
        Me.Cuetxt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Cuetxt.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cuetxt.ForeColor = System.Drawing.Color.Lime
        Me.Cuetxt.Location = New System.Drawing.Point(176, 144)
        Me.Cuetxt.Name = "Cuetxt"
        Me.Cuetxt.Size = New System.Drawing.Size(456, 24)
        Me.Cuetxt.TabIndex = 14
        Me.Cuetxt.Text = ""
        '
        'Cuelbl
        '
        Me.Cuelbl.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cuelbl.Location = New System.Drawing.Point(8, 144)
        Me.Cuelbl.Name = "Cuelbl"
        Me.Cuelbl.Size = New System.Drawing.Size(168, 24)
        Me.Cuelbl.TabIndex = 13
        Me.Cuelbl.Text = "Cue:"
        '
        'Cancelcmd
        '
        Me.Cancelcmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.Cancelcmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancelcmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancelcmd.ForeColor = System.Drawing.Color.White
        Me.Cancelcmd.Location = New System.Drawing.Point(544, 176)
        Me.Cancelcmd.Name = "Cancelcmd"
        Me.Cancelcmd.Size = New System.Drawing.Size(88, 32)
        Me.Cancelcmd.TabIndex = 16
        Me.Cancelcmd.Text = "Cancel"
        '
        'Savecmd
        '
        Me.Savecmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.Savecmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Savecmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Savecmd.ForeColor = System.Drawing.Color.White
        Me.Savecmd.Location = New System.Drawing.Point(448, 176)
        Me.Savecmd.Name = "Savecmd"
        Me.Savecmd.Size = New System.Drawing.Size(88, 32)
        Me.Savecmd.TabIndex = 15
        Me.Savecmd.Text = "Save"
        '
        'FormAddTrack
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.ClientSize = New System.Drawing.Size(640, 214)
        Me.Controls.Add(Me.Cancelcmd)
        Me.Controls.Add(Me.Savecmd)
        Me.Controls.Add(Me.Cuetxt)
        Me.Controls.Add(Me.Cuelbl)
        Me.Controls.Add(Me.PageNumbertxt)
        Me.Controls.Add(Me.PageNumberlbl)
        Me.Controls.Add(Me.TrackLeveltxt)
        Me.Controls.Add(Me.Levellbl)
        Me.Controls.Add(Me.TrackNametxt)
        Me.Controls.Add(Me.TrackNamelbl)
        Me.Controls.Add(Me.OpenFilecmd)
        Me.Controls.Add(Me.Tracktxt)
        Me.Controls.Add(Me.Tracklbl)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormAddTrack"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Track"
        Me.ResumeLayout(False)

    End Sub

End Class
