<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormChoosePlayList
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
    Friend WithEvents Opencmd As System.Windows.Forms.Button
    Friend WithEvents PlayLists As System.Windows.Forms.ListBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Opencmd = New System.Windows.Forms.Button
        Me.PlayLists = New System.Windows.Forms.ListBox
        Me.Cancelcmd = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Opencmd
        '
        Me.Opencmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.Opencmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Opencmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opencmd.ForeColor = System.Drawing.Color.White
        Me.Opencmd.Location = New System.Drawing.Point(16, 344)
        Me.Opencmd.Name = "Opencmd"
        Me.Opencmd.Size = New System.Drawing.Size(88, 40)
        Me.Opencmd.TabIndex = 1
        Me.Opencmd.Text = "Open"
        '
        'PlayLists
        '
        Me.PlayLists.BackColor = System.Drawing.SystemColors.InfoText
        Me.PlayLists.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PlayLists.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlayLists.ForeColor = System.Drawing.Color.Lime
        Me.PlayLists.ItemHeight = 18
        Me.PlayLists.Location = New System.Drawing.Point(8, 8)
        Me.PlayLists.Name = "PlayLists"
        Me.PlayLists.Size = New System.Drawing.Size(208, 324)
        Me.PlayLists.TabIndex = 2
        '
        'Cancelcmd
        '
        Me.Cancelcmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.Cancelcmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancelcmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancelcmd.ForeColor = System.Drawing.Color.White
        Me.Cancelcmd.Location = New System.Drawing.Point(120, 344)
        Me.Cancelcmd.Name = "Cancelcmd"
        Me.Cancelcmd.Size = New System.Drawing.Size(88, 40)
        Me.Cancelcmd.TabIndex = 3
        Me.Cancelcmd.Text = "Cancel"
        '
        'FormChoosePlayList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.ClientSize = New System.Drawing.Size(224, 390)
        Me.Controls.Add(Me.Cancelcmd)
        Me.Controls.Add(Me.PlayLists)
        Me.Controls.Add(Me.Opencmd)
        Me.Name = "FormChoosePlayList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Choose PlayList"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Cancelcmd As System.Windows.Forms.Button
End Class
