<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRegister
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
    Friend WithEvents Label1 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LORLANIXWebsitelnk = New System.Windows.Forms.LinkLabel()
        Me.RegCodetxt = New System.Windows.Forms.TextBox()
        Me.KeyCode4txt = New System.Windows.Forms.TextBox()
        Me.KeyCode3txt = New System.Windows.Forms.TextBox()
        Me.KeyCode2txt = New System.Windows.Forms.TextBox()
        Me.KeyCode1txt = New System.Windows.Forms.TextBox()
        Me.Passwordtxt = New System.Windows.Forms.TextBox()
        Me.Emailtxt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Emaillbl = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Registercmd = New System.Windows.Forms.Button()
        Me.RunDemocmd = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(376, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Enter your registration details, or start the demo."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LORLANIXWebsitelnk)
        Me.GroupBox1.Controls.Add(Me.RegCodetxt)
        Me.GroupBox1.Controls.Add(Me.KeyCode4txt)
        Me.GroupBox1.Controls.Add(Me.KeyCode3txt)
        Me.GroupBox1.Controls.Add(Me.KeyCode2txt)
        Me.GroupBox1.Controls.Add(Me.KeyCode1txt)
        Me.GroupBox1.Controls.Add(Me.Passwordtxt)
        Me.GroupBox1.Controls.Add(Me.Emailtxt)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Emaillbl)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 192)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Registration Details"
        '
        'LORLANIXWebsitelnk
        '
        Me.LORLANIXWebsitelnk.Location = New System.Drawing.Point(288, 168)
        Me.LORLANIXWebsitelnk.Name = "LORLANIXWebsitelnk"
        Me.LORLANIXWebsitelnk.Size = New System.Drawing.Size(100, 16)
        Me.LORLANIXWebsitelnk.TabIndex = 14
        Me.LORLANIXWebsitelnk.TabStop = True
        Me.LORLANIXWebsitelnk.Text = "www.vendor.example"
        '
        'RegCodetxt
        '
        Me.RegCodetxt.Location = New System.Drawing.Point(120, 142)
        Me.RegCodetxt.MaxLength = 2000
        Me.RegCodetxt.Name = "RegCodetxt"
        Me.RegCodetxt.Size = New System.Drawing.Size(128, 20)
        Me.RegCodetxt.TabIndex = 10
        Me.RegCodetxt.Text = ""
        '
        'KeyCode4txt
        '
        Me.KeyCode4txt.Location = New System.Drawing.Point(288, 118)
        Me.KeyCode4txt.MaxLength = 4
        Me.KeyCode4txt.Name = "KeyCode4txt"
        Me.KeyCode4txt.Size = New System.Drawing.Size(40, 20)
        Me.KeyCode4txt.TabIndex = 9
        Me.KeyCode4txt.Text = ""
        '
        'KeyCode3txt
        '
        Me.KeyCode3txt.Location = New System.Drawing.Point(232, 118)
        Me.KeyCode3txt.MaxLength = 4
        Me.KeyCode3txt.Name = "KeyCode3txt"
        Me.KeyCode3txt.Size = New System.Drawing.Size(40, 20)
        Me.KeyCode3txt.TabIndex = 8
        Me.KeyCode3txt.Text = ""
        '
        'KeyCode2txt
        '
        Me.KeyCode2txt.Location = New System.Drawing.Point(176, 118)
        Me.KeyCode2txt.MaxLength = 4
        Me.KeyCode2txt.Name = "KeyCode2txt"
        Me.KeyCode2txt.Size = New System.Drawing.Size(40, 20)
        Me.KeyCode2txt.TabIndex = 7
        Me.KeyCode2txt.Text = ""
        '
        'KeyCode1txt
        '
        Me.KeyCode1txt.Location = New System.Drawing.Point(120, 118)
        Me.KeyCode1txt.MaxLength = 4
        Me.KeyCode1txt.Name = "KeyCode1txt"
        Me.KeyCode1txt.Size = New System.Drawing.Size(40, 20)
        Me.KeyCode1txt.TabIndex = 6
        Me.KeyCode1txt.Text = ""
        '
        'Passwordtxt
        '
        Me.Passwordtxt.Location = New System.Drawing.Point(120, 94)
        Me.Passwordtxt.Name = "Passwordtxt"
        Me.Passwordtxt.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Passwordtxt.Size = New System.Drawing.Size(120, 20)
        Me.Passwordtxt.TabIndex = 5
        Me.Passwordtxt.Text = ""
        '
        'Emailtxt
        '
        Me.Emailtxt.Location = New System.Drawing.Point(120, 70)
        Me.Emailtxt.Name = "Emailtxt"
        Me.Emailtxt.Size = New System.Drawing.Size(264, 20)
        Me.Emailtxt.TabIndex = 4
        Me.Emailtxt.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Reg Code:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Key Code:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Password:"
        '
        'Emaillbl
        '
        Me.Emaillbl.Location = New System.Drawing.Point(16, 72)
        Me.Emaillbl.Name = "Emaillbl"
        Me.Emaillbl.Size = New System.Drawing.Size(100, 16)
        Me.Emaillbl.TabIndex = 0
        Me.Emaillbl.Text = "Email Address:"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(384, 56)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "If you have purchased the software, then please visit www.vendor.example to register " & _
        "it. You will need you Email Address, Key Code, and to create a password for your " & _
        "account. You will then be given a Reg Code. Enter all these details below."
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(163, 120)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 16)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "-"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(220, 120)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 16)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "-"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(275, 120)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 16)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "-"
        '
        'Registercmd
        '
        Me.Registercmd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Registercmd.Location = New System.Drawing.Point(248, 232)
        Me.Registercmd.Name = "Registercmd"
        Me.Registercmd.TabIndex = 2
        Me.Registercmd.Text = "Register"
        '
        'RunDemocmd
        '
        Me.RunDemocmd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RunDemocmd.Location = New System.Drawing.Point(328, 232)
        Me.RunDemocmd.Name = "RunDemocmd"
        Me.RunDemocmd.TabIndex = 3
        Me.RunDemocmd.Text = "Run Demo"
        '
        'FormRegister
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(416, 262)
        Me.Controls.Add(Me.RunDemocmd)
        Me.Controls.Add(Me.Registercmd)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormRegister"
        Me.Text = "LORLANIX Plus Registration "
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Emaillbl As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Emailtxt As System.Windows.Forms.TextBox
    Friend WithEvents Passwordtxt As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents KeyCode1txt As System.Windows.Forms.TextBox
    Friend WithEvents KeyCode2txt As System.Windows.Forms.TextBox
    Friend WithEvents KeyCode3txt As System.Windows.Forms.TextBox
    Friend WithEvents KeyCode4txt As System.Windows.Forms.TextBox
    Friend WithEvents Registercmd As System.Windows.Forms.Button
    Friend WithEvents RunDemocmd As System.Windows.Forms.Button
    Friend WithEvents RegCodetxt As System.Windows.Forms.TextBox
    Friend WithEvents LORLANIXWebsitelnk As System.Windows.Forms.LinkLabel

End Class
