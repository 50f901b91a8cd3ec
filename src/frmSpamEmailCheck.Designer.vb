<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSpamEmailCheck
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnEncode As System.Windows.Forms.Button
    Friend WithEvents btnNoEncode As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnEncode = New System.Windows.Forms.Button
        Me.btnNoEncode = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnEncode
        '
        Me.btnEncode.BackColor = System.Drawing.SystemColors.Control
        Me.btnEncode.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEncode.Location = New System.Drawing.Point(32, 240)
        Me.btnEncode.Name = "btnEncode"
        Me.btnEncode.Size = New System.Drawing.Size(200, 48)
        Me.btnEncode.TabIndex = 0
        Me.btnEncode.Text = "Encode Addresses *"
        '
        'btnNoEncode
        '
        Me.btnNoEncode.BackColor = System.Drawing.SystemColors.Control
        Me.btnNoEncode.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNoEncode.Location = New System.Drawing.Point(248, 240)
        Me.btnNoEncode.Name = "btnNoEncode"
        Me.btnNoEncode.Size = New System.Drawing.Size(216, 48)
        Me.btnNoEncode.TabIndex = 1
        Me.btnNoEncode.Text = "Don't Encode Addresses"
        '
        'TextBox1
        '
        Me.TextBox1.AutoSize = False
        Me.TextBox1.Location = New System.Drawing.Point(56, 88)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(384, 128)
        Me.TextBox1.TabIndex = 2
        Me.TextBox1.Text = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(24, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(440, 56)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "I was able to find these addresses in your page.  Spammers could spider your site"& _
            " and find them too!  Would you like to encode them?"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(48, 312)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(408, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "* - you must save the file to retain encoded addresses"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmSpamEmailCheck
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.LightYellow
        Me.ClientSize = New System.Drawing.Size(496, 341)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.btnNoEncode)
        Me.Controls.Add(Me.btnEncode)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSpamEmailCheck"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Encode Addresses to avoid Spam"
        Me.ResumeLayout(False)

    End Sub

End Class
