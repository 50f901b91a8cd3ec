<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegisterPW
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Friend WithEvents Button1 As System.Windows.Forms.Button
	Friend WithEvents txtPassword As System.Windows.Forms.TextBox
	Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.cboTempWeeks = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelWeeks = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(112, 112)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(104, 24)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "OK"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(80, 16)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(240, 20)
        Me.txtPassword.TabIndex = 1
        Me.txtPassword.Text = ""
        '
        'CheckBox1
        '
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(24, 56)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(88, 16)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "Temp Key"
        '
        'cboTempWeeks
        '
        Me.cboTempWeeks.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTempWeeks.Location = New System.Drawing.Point(136, 48)
        Me.cboTempWeeks.Name = "cboTempWeeks"
        Me.cboTempWeeks.Size = New System.Drawing.Size(48, 21)
        Me.cboTempWeeks.Sorted = True
        Me.cboTempWeeks.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 24)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Password "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelWeeks
        '
        Me.LabelWeeks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWeeks.Location = New System.Drawing.Point(192, 56)
        Me.LabelWeeks.Name = "LabelWeeks"
        Me.LabelWeeks.Size = New System.Drawing.Size(40, 16)
        Me.LabelWeeks.TabIndex = 5
        Me.LabelWeeks.Text = "Weeks"
        Me.LabelWeeks.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmRegisterPW
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(336, 157)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelWeeks)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboTempWeeks)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.Button1)
        Me.Name = "frmRegisterPW"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "KeyGen Password"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboTempWeeks As System.Windows.Forms.ComboBox
    Friend WithEvents LabelWeeks As System.Windows.Forms.Label
#End Region
End Class
