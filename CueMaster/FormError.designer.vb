<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormError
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Errortxt As System.Windows.Forms.RichTextBox
    Friend WithEvents CloseErrocmd As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormError))
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Errortxt = New System.Windows.Forms.RichTextBox
        Me.CloseErrocmd = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(376, 40)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "An execptional error appears to have occured. Below you will find the full detail" & _
            "s of the error. If you can not resolve the error yourself please copy and paste t" & _
            "he details into an email and email it to support@helpdesk.example."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Errortxt)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 56)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(376, 232)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Error Details"
        '
        'Errortxt
        '
        Me.Errortxt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Errortxt.Location = New System.Drawing.Point(16, 24)
        Me.Errortxt.Name = "Errortxt"
        Me.Errortxt.ReadOnly = True
        Me.Errortxt.Size = New System.Drawing.Size(344, 192)
        Me.Errortxt.TabIndex = 0
        Me.Errortxt.Text = "Errortxt"
        '
        'CloseErrocmd
        '
        Me.CloseErrocmd.Location = New System.Drawing.Point(296, 296)
        Me.CloseErrocmd.Name = "CloseErrocmd"
        Me.CloseErrocmd.Size = New System.Drawing.Size(88, 23)
        Me.CloseErrocmd.TabIndex = 2
        Me.CloseErrocmd.Text = "Close Error"
        '
        'FormError
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(392, 326)
        Me.Controls.Add(Me.CloseErrocmd)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormError"
        Me.Text = "An Error has Occured"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
