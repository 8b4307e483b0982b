<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAddPlayList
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

    Friend WithEvents PlayListNamelbl As System.Windows.Forms.Label
    Friend WithEvents PlayListShowlbl As System.Windows.Forms.Label
    Friend WithEvents PlayListNametxt As System.Windows.Forms.TextBox
    Friend WithEvents PlayListShowtxt As System.Windows.Forms.TextBox
    Friend WithEvents Savecmd As System.Windows.Forms.Button
    Friend WithEvents Cancelcmd As System.Windows.Forms.Button
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PlayListNamelbl = New System.Windows.Forms.Label
        Me.PlayListShowlbl = New System.Windows.Forms.Label
        Me.PlayListNametxt = New System.Windows.Forms.TextBox
        Me.PlayListShowtxt = New System.Windows.Forms.TextBox
        Me.Savecmd = New System.Windows.Forms.Button
        Me.Cancelcmd = New System.Windows.Forms.Button
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.SuspendLayout()
        '
        'PlayListNamelbl
        '
        Me.PlayListNamelbl.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlayListNamelbl.Location = New System.Drawing.Point(0, 8)
        Me.PlayListNamelbl.Name = "PlayListNamelbl"
        Me.PlayListNamelbl.Size = New System.Drawing.Size(168, 24)
        Me.PlayListNamelbl.TabIndex = 0
        Me.PlayListNamelbl.Text = "Playlist Name:"
        '
        'PlayListShowlbl
        '
        Me.PlayListShowlbl.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlayListShowlbl.Location = New System.Drawing.Point(0, 48)
        Me.PlayListShowlbl.Name = "PlayListShowlbl"
        Me.PlayListShowlbl.Size = New System.Drawing.Size(160, 24)
        Me.PlayListShowlbl.TabIndex = 1
        Me.PlayListShowlbl.Text = "Playlist Show:"
        '
        'PlayListNametxt
        '
        Me.PlayListNametxt.BackColor = System.Drawing.SystemColors.MenuText
        Me.PlayListNametxt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PlayListNametxt.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlayListNametxt.ForeColor = System.Drawing.Color.Lime
        Me.PlayListNametxt.Location = New System.Drawing.Point(168, 8)
        Me.PlayListNametxt.Name = "PlayListNametxt"
        Me.PlayListNametxt.Size = New System.Drawing.Size(216, 24)
        Me.PlayListNametxt.TabIndex = 3
        Me.PlayListNametxt.Text = ""
        '
        'PlayListShowtxt
        '
        Me.PlayListShowtxt.BackColor = System.Drawing.SystemColors.MenuText
        Me.PlayListShowtxt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PlayListShowtxt.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlayListShowtxt.ForeColor = System.Drawing.Color.Lime
        Me.PlayListShowtxt.Location = New System.Drawing.Point(168, 48)
        Me.PlayListShowtxt.Name = "PlayListShowtxt"
        Me.PlayListShowtxt.Size = New System.Drawing.Size(216, 24)
        Me.PlayListShowtxt.TabIndex = 4
        Me.PlayListShowtxt.Text = ""
        '
        'Savecmd
        '
        Me.Savecmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.Savecmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Savecmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Savecmd.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Savecmd.Location = New System.Drawing.Point(400, 8)
        Me.Savecmd.Name = "Savecmd"
        Me.Savecmd.Size = New System.Drawing.Size(88, 32)
        Me.Savecmd.TabIndex = 5
        Me.Savecmd.Text = "Save"
        '
        'Cancelcmd
        '
        Me.Cancelcmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.Cancelcmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancelcmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancelcmd.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Cancelcmd.Location = New System.Drawing.Point(400, 48)
        Me.Cancelcmd.Name = "Cancelcmd"
        Me.Cancelcmd.Size = New System.Drawing.Size(88, 32)
        Me.Cancelcmd.TabIndex = 6
        Me.Cancelcmd.Text = "Cancel"
        '
        'FormAddPlayList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.ClientSize = New System.Drawing.Size(496, 86)
        Me.Controls.Add(Me.Cancelcmd)
        Me.Controls.Add(Me.Savecmd)
        Me.Controls.Add(Me.PlayListShowtxt)
        Me.Controls.Add(Me.PlayListNametxt)
        Me.Controls.Add(Me.PlayListShowlbl)
        Me.Controls.Add(Me.PlayListNamelbl)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormAddPlayList"
        Me.Text = "Create New Playlist"
        Me.ResumeLayout(False)

    End Sub


End Class
