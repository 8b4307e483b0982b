Partial Class FormSetupPlayList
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
    Friend WithEvents PlayListShowtxt As System.Windows.Forms.TextBox
    Friend WithEvents PlayListNametxt As System.Windows.Forms.TextBox
    Friend WithEvents PlayListShowlbl As System.Windows.Forms.Label
    Friend WithEvents PlayListNamelbl As System.Windows.Forms.Label
    Friend WithEvents Addcmd As System.Windows.Forms.Button
    Friend WithEvents Savecmd As System.Windows.Forms.Button
    Friend WithEvents Closecmd As System.Windows.Forms.Button
    Friend WithEvents PlayList As System.Windows.Forms.ListBox
    Friend WithEvents MoveUpcmd As System.Windows.Forms.Button
    Friend WithEvents MoveDowncmd As System.Windows.Forms.Button
    Friend WithEvents EditTrackcmd As System.Windows.Forms.Button
    Friend WithEvents Deletecmd As System.Windows.Forms.Button
    Friend WithEvents Media1PlayListlbl As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.PlayListShowtxt = New System.Windows.Forms.TextBox
        Me.PlayListNametxt = New System.Windows.Forms.TextBox
        Me.PlayListShowlbl = New System.Windows.Forms.Label
        Me.PlayListNamelbl = New System.Windows.Forms.Label
        Me.Addcmd = New System.Windows.Forms.Button
        Me.Savecmd = New System.Windows.Forms.Button
        Me.Closecmd = New System.Windows.Forms.Button
        Me.MoveUpcmd = New System.Windows.Forms.Button
        Me.MoveDowncmd = New System.Windows.Forms.Button
        Me.Deletecmd = New System.Windows.Forms.Button
        Me.EditTrackcmd = New System.Windows.Forms.Button
        Me.Media1PlayListlbl = New System.Windows.Forms.Label
        Me.PlayList = New System.Windows.Forms.ListBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'PlayListShowtxt
        '
        Me.PlayListShowtxt.BackColor = System.Drawing.SystemColors.InfoText
        Me.PlayListShowtxt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PlayListShowtxt.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlayListShowtxt.ForeColor = System.Drawing.Color.Lime
        Me.PlayListShowtxt.Location = New System.Drawing.Point(184, 32)
        Me.PlayListShowtxt.Name = "PlayListShowtxt"
        Me.PlayListShowtxt.ReadOnly = True
        Me.PlayListShowtxt.Size = New System.Drawing.Size(344, 24)
        Me.PlayListShowtxt.TabIndex = 8
        Me.PlayListShowtxt.Text = ""
        '
        'PlayListNametxt
        '
        Me.PlayListNametxt.BackColor = System.Drawing.SystemColors.InfoText
        Me.PlayListNametxt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PlayListNametxt.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlayListNametxt.ForeColor = System.Drawing.Color.Lime
        Me.PlayListNametxt.Location = New System.Drawing.Point(184, 8)
        Me.PlayListNametxt.Name = "PlayListNametxt"
        Me.PlayListNametxt.ReadOnly = True
        Me.PlayListNametxt.Size = New System.Drawing.Size(344, 24)
        Me.PlayListNametxt.TabIndex = 7
        Me.PlayListNametxt.Text = ""
        '
        'PlayListShowlbl
        '
        Me.PlayListShowlbl.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlayListShowlbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PlayListShowlbl.Location = New System.Drawing.Point(8, 32)
        Me.PlayListShowlbl.Name = "PlayListShowlbl"
        Me.PlayListShowlbl.Size = New System.Drawing.Size(168, 24)
        Me.PlayListShowlbl.TabIndex = 6
        Me.PlayListShowlbl.Text = "Play List Show:"
        '
        'PlayListNamelbl
        '
        Me.PlayListNamelbl.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlayListNamelbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PlayListNamelbl.Location = New System.Drawing.Point(8, 8)
        Me.PlayListNamelbl.Name = "PlayListNamelbl"
        Me.PlayListNamelbl.Size = New System.Drawing.Size(168, 24)
        Me.PlayListNamelbl.TabIndex = 5
        Me.PlayListNamelbl.Text = "Play List Name:"
        '
        'Addcmd
        '
        Me.Addcmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.Addcmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Addcmd.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Addcmd.Location = New System.Drawing.Point(544, 232)
        Me.Addcmd.Name = "Addcmd"
        Me.Addcmd.Size = New System.Drawing.Size(144, 32)
        Me.Addcmd.TabIndex = 10
        Me.Addcmd.Text = "Add Track"
        '
        'Savecmd
        '
        Me.Savecmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.Savecmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Savecmd.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Savecmd.Location = New System.Drawing.Point(544, 272)
        Me.Savecmd.Name = "Savecmd"
        Me.Savecmd.Size = New System.Drawing.Size(144, 32)
        Me.Savecmd.TabIndex = 11
        Me.Savecmd.Text = "Save Playlist"
        '
        'Closecmd
        '
        Me.Closecmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.Closecmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Closecmd.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Closecmd.Location = New System.Drawing.Point(544, 312)
        Me.Closecmd.Name = "Closecmd"
        Me.Closecmd.Size = New System.Drawing.Size(144, 32)
        Me.Closecmd.TabIndex = 12
        Me.Closecmd.Text = "Close"
        '
        'MoveUpcmd
        '
        Me.MoveUpcmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.MoveUpcmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MoveUpcmd.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.MoveUpcmd.Location = New System.Drawing.Point(544, 72)
        Me.MoveUpcmd.Name = "MoveUpcmd"
        Me.MoveUpcmd.Size = New System.Drawing.Size(144, 32)
        Me.MoveUpcmd.TabIndex = 13
        Me.MoveUpcmd.Text = "Move Up"
        '
        'MoveDowncmd
        '
        Me.MoveDowncmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.MoveDowncmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MoveDowncmd.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.MoveDowncmd.Location = New System.Drawing.Point(544, 112)
        Me.MoveDowncmd.Name = "MoveDowncmd"
        Me.MoveDowncmd.Size = New System.Drawing.Size(144, 32)
        Me.MoveDowncmd.TabIndex = 14
        Me.MoveDowncmd.Text = "Move Down"
        '
        'Deletecmd
        '
        Me.Deletecmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.Deletecmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Deletecmd.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Deletecmd.Location = New System.Drawing.Point(544, 152)
        Me.Deletecmd.Name = "Deletecmd"
        Me.Deletecmd.Size = New System.Drawing.Size(144, 32)
        Me.Deletecmd.TabIndex = 15
        Me.Deletecmd.Text = "Delete Track"
        '
        'EditTrackcmd
        '
        Me.EditTrackcmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.EditTrackcmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditTrackcmd.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.EditTrackcmd.Location = New System.Drawing.Point(544, 192)
        Me.EditTrackcmd.Name = "EditTrackcmd"
        Me.EditTrackcmd.Size = New System.Drawing.Size(144, 32)
        Me.EditTrackcmd.TabIndex = 16
        Me.EditTrackcmd.Text = "Edit Track"
        '
        'Media1PlayListlbl
        '
        Me.Media1PlayListlbl.BackColor = System.Drawing.SystemColors.ControlText
        Me.Media1PlayListlbl.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Media1PlayListlbl.ForeColor = System.Drawing.Color.Lime
        Me.Media1PlayListlbl.Location = New System.Drawing.Point(8, 64)
        Me.Media1PlayListlbl.Name = "Media1PlayListlbl"
        Me.Media1PlayListlbl.Size = New System.Drawing.Size(520, 24)
        Me.Media1PlayListlbl.TabIndex = 40
        Me.Media1PlayListlbl.Text = "MEDIA 1 PLAYLIST:"
        '
        'PlayList
        '
        Me.PlayList.BackColor = System.Drawing.SystemColors.MenuText
        Me.PlayList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PlayList.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlayList.ForeColor = System.Drawing.Color.Lime
        Me.PlayList.ItemHeight = 23
        Me.PlayList.Location = New System.Drawing.Point(8, 88)
        Me.PlayList.Name = "PlayList"
        Me.PlayList.Size = New System.Drawing.Size(520, 253)
        Me.PlayList.TabIndex = 39
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Lime
        Me.Label26.Location = New System.Drawing.Point(8, 88)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(520, 1)
        Me.Label26.TabIndex = 76
        Me.Label26.Text = "Label26"
        '
        'FormSetupPlayList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.ClientSize = New System.Drawing.Size(696, 358)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Media1PlayListlbl)
        Me.Controls.Add(Me.PlayList)
        Me.Controls.Add(Me.EditTrackcmd)
        Me.Controls.Add(Me.Deletecmd)
        Me.Controls.Add(Me.MoveDowncmd)
        Me.Controls.Add(Me.MoveUpcmd)
        Me.Controls.Add(Me.Closecmd)
        Me.Controls.Add(Me.Savecmd)
        Me.Controls.Add(Me.Addcmd)
        Me.Controls.Add(Me.PlayListShowtxt)
        Me.Controls.Add(Me.PlayListNametxt)
        Me.Controls.Add(Me.PlayListShowlbl)
        Me.Controls.Add(Me.PlayListNamelbl)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormSetupPlayList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setup Playlist"
        Me.ResumeLayout(False)

    End Sub

End Class
