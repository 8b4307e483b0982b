<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRecorder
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
    Friend WithEvents Tracklbl As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CaptureDeviceslst As System.Windows.Forms.ListBox
    Friend WithEvents Cancelcmd As System.Windows.Forms.Button
    Friend WithEvents OKcmd As System.Windows.Forms.Button
    Friend WithEvents OpenFilecmd As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents InputFormatlst As System.Windows.Forms.ListBox
    Friend WithEvents Filenametxt As System.Windows.Forms.TextBox
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Tracklbl = New System.Windows.Forms.Label
        Me.Filenametxt = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CaptureDeviceslst = New System.Windows.Forms.ListBox
        Me.Cancelcmd = New System.Windows.Forms.Button
        Me.OKcmd = New System.Windows.Forms.Button
        Me.OpenFilecmd = New System.Windows.Forms.Button
        Me.InputFormatlst = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.SuspendLayout()
        '
        'Tracklbl
        '
        Me.Tracklbl.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tracklbl.Location = New System.Drawing.Point(8, 8)
        Me.Tracklbl.Name = "Tracklbl"
        Me.Tracklbl.Size = New System.Drawing.Size(176, 24)
        Me.Tracklbl.TabIndex = 5
        Me.Tracklbl.Text = "Capture Device:"
        '
        'Filenametxt
        '
        Me.Filenametxt.BackColor = System.Drawing.SystemColors.MenuText
        Me.Filenametxt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Filenametxt.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Filenametxt.ForeColor = System.Drawing.Color.Lime
        Me.Filenametxt.Location = New System.Drawing.Point(184, 200)
        Me.Filenametxt.Name = "Filenametxt"
        Me.Filenametxt.Size = New System.Drawing.Size(256, 24)
        Me.Filenametxt.TabIndex = 12
        Me.Filenametxt.Text = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 200)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(176, 24)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Output File:"
        '
        'CaptureDeviceslst
        '
        Me.CaptureDeviceslst.BackColor = System.Drawing.Color.Black
        Me.CaptureDeviceslst.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CaptureDeviceslst.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptureDeviceslst.ForeColor = System.Drawing.Color.Lime
        Me.CaptureDeviceslst.ItemHeight = 23
        Me.CaptureDeviceslst.Location = New System.Drawing.Point(184, 8)
        Me.CaptureDeviceslst.Name = "CaptureDeviceslst"
        Me.CaptureDeviceslst.Size = New System.Drawing.Size(288, 92)
        Me.CaptureDeviceslst.TabIndex = 13
        '
        'Cancelcmd
        '
        Me.Cancelcmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.Cancelcmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancelcmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancelcmd.ForeColor = System.Drawing.Color.White
        Me.Cancelcmd.Location = New System.Drawing.Point(384, 232)
        Me.Cancelcmd.Name = "Cancelcmd"
        Me.Cancelcmd.Size = New System.Drawing.Size(88, 40)
        Me.Cancelcmd.TabIndex = 15
        Me.Cancelcmd.Text = "Cancel"
        '
        'OKcmd
        '
        Me.OKcmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.OKcmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OKcmd.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OKcmd.ForeColor = System.Drawing.Color.White
        Me.OKcmd.Location = New System.Drawing.Point(280, 232)
        Me.OKcmd.Name = "OKcmd"
        Me.OKcmd.Size = New System.Drawing.Size(88, 40)
        Me.OKcmd.TabIndex = 14
        Me.OKcmd.Text = "OK"
        '
        'OpenFilecmd
        '
        Me.OpenFilecmd.BackColor = System.Drawing.SystemColors.ControlText
        Me.OpenFilecmd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OpenFilecmd.Font = New System.Drawing.Font("Arial Narrow", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpenFilecmd.ForeColor = System.Drawing.Color.White
        Me.OpenFilecmd.Location = New System.Drawing.Point(440, 200)
        Me.OpenFilecmd.Name = "OpenFilecmd"
        Me.OpenFilecmd.Size = New System.Drawing.Size(32, 24)
        Me.OpenFilecmd.TabIndex = 16
        Me.OpenFilecmd.Text = "..."
        '
        'InputFormatlst
        '
        Me.InputFormatlst.BackColor = System.Drawing.Color.Black
        Me.InputFormatlst.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.InputFormatlst.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputFormatlst.ForeColor = System.Drawing.Color.Lime
        Me.InputFormatlst.ItemHeight = 23
        Me.InputFormatlst.Items.AddRange(New Object() {"48000 Hz, 16-bit, Stereo", "48000 Hz, 8-bit, Stereo", "48000 Hz, 16-bit, Mono", "48000 Hz, 8-bit, Mono", "44100 Hz, 16-bit, Stereo", "44100 Hz, 8-bit, Stereo", "44100 Hz, 16-bit, Mono", "44100 Hz, 8-bit, Mono", "22050 Hz, 16-bit, Stereo", "22050 Hz, 8-bit, Stereo", "22050 Hz, 16-bit, Mono", "22050 Hz, 8-bit, Mono", "11025 Hz, 16-bit, Stereo", "11025 Hz, 8-bit, Stereo", "11025 Hz, 16-bit, Mono", "11025 Hz, 8-bit, Mono", "8000 Hz, 16-bit, Stereo", "8000 Hz, 8-bit, Stereo", "8000 Hz, 16-bit, Mono", "8000 Hz, 8-bit, Mono"})
        Me.InputFormatlst.Location = New System.Drawing.Point(184, 104)
        Me.InputFormatlst.Name = "InputFormatlst"
        Me.InputFormatlst.Size = New System.Drawing.Size(288, 92)
        Me.InputFormatlst.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial Rounded MT Bold", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(176, 24)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Input Format:"
        '
        'FormRecorder
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.ClientSize = New System.Drawing.Size(480, 286)
        Me.Controls.Add(Me.InputFormatlst)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.OpenFilecmd)
        Me.Controls.Add(Me.Cancelcmd)
        Me.Controls.Add(Me.OKcmd)
        Me.Controls.Add(Me.CaptureDeviceslst)
        Me.Controls.Add(Me.Filenametxt)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Tracklbl)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormRecorder"
        Me.Text = "Record Setup"
        Me.ResumeLayout(False)

    End Sub

End Class
