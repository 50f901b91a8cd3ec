Option Strict Off
Option Explicit On

Partial Class frmRegister
#Region "Windows Form Designer generated code "
	Inherits System.Windows.Forms.Form
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtST As System.Windows.Forms.TextBox
    Friend WithEvents txtZip As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail1 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail2 As System.Windows.Forms.TextBox
    Friend WithEvents txtKey5 As System.Windows.Forms.TextBox
    Friend WithEvents txtKey4 As System.Windows.Forms.TextBox
    Friend WithEvents txtKey3 As System.Windows.Forms.TextBox
    Friend WithEvents txtKey2 As System.Windows.Forms.TextBox
    Friend WithEvents txtKey1 As System.Windows.Forms.TextBox
    Friend WithEvents lblDemo As System.Windows.Forms.Label
    Friend WithEvents pnlKey As System.Windows.Forms.Panel
    Friend WithEvents chkDemo As System.Windows.Forms.CheckBox
    Friend WithEvents pnlRegButtons As System.Windows.Forms.Panel
    Friend WithEvents btnBuyKey As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtFName As System.Windows.Forms.TextBox
    Friend WithEvents txtLName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblVerifyEmail As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtFName = New System.Windows.Forms.TextBox
        Me.txtAddr1 = New System.Windows.Forms.TextBox
        Me.txtAddr2 = New System.Windows.Forms.TextBox
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.txtST = New System.Windows.Forms.TextBox
        Me.txtZip = New System.Windows.Forms.TextBox
        Me.txtEmail1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblVerifyEmail = New System.Windows.Forms.Label
        Me.txtEmail2 = New System.Windows.Forms.TextBox
        Me.chkDemo = New System.Windows.Forms.CheckBox
        Me.pnlKey = New System.Windows.Forms.Panel
        Me.txtKey5 = New System.Windows.Forms.TextBox
        Me.txtKey4 = New System.Windows.Forms.TextBox
        Me.txtKey3 = New System.Windows.Forms.TextBox
        Me.txtKey2 = New System.Windows.Forms.TextBox
        Me.txtKey1 = New System.Windows.Forms.TextBox
        Me.lblDemo = New System.Windows.Forms.Label
        Me.pnlRegButtons = New System.Windows.Forms.Panel
        Me.btnBuyKey = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnRegister = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.txtLName = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.pnlKey.SuspendLayout()
        Me.pnlRegButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtFName
        '
        Me.txtFName.Location = New System.Drawing.Point(128, 16)
        Me.txtFName.Name = "txtFName"
        Me.txtFName.Size = New System.Drawing.Size(248, 22)
        Me.txtFName.TabIndex = 0
        Me.txtFName.Text = ""
        '
        'txtAddr1
        '
        Me.txtAddr1.Location = New System.Drawing.Point(128, 88)
        Me.txtAddr1.Name = "txtAddr1"
        Me.txtAddr1.Size = New System.Drawing.Size(248, 22)
        Me.txtAddr1.TabIndex = 2
        Me.txtAddr1.Text = ""
        '
        'txtAddr2
        '
        Me.txtAddr2.Location = New System.Drawing.Point(128, 112)
        Me.txtAddr2.Name = "txtAddr2"
        Me.txtAddr2.Size = New System.Drawing.Size(248, 22)
        Me.txtAddr2.TabIndex = 3
        Me.txtAddr2.Text = ""
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(128, 144)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(104, 22)
        Me.txtCity.TabIndex = 4
        Me.txtCity.Text = ""
        '
        'txtST
        '
        Me.txtST.Location = New System.Drawing.Point(264, 144)
        Me.txtST.Name = "txtST"
        Me.txtST.Size = New System.Drawing.Size(24, 22)
        Me.txtST.TabIndex = 5
        Me.txtST.Text = ""
        '
        'txtZip
        '
        Me.txtZip.Location = New System.Drawing.Point(320, 144)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(64, 22)
        Me.txtZip.TabIndex = 6
        Me.txtZip.Text = ""
        '
        'txtEmail1
        '
        Me.txtEmail1.Location = New System.Drawing.Point(128, 184)
        Me.txtEmail1.Name = "txtEmail1"
        Me.txtEmail1.Size = New System.Drawing.Size(272, 22)
        Me.txtEmail1.TabIndex = 7
        Me.txtEmail1.Text = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Last Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(32, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Address"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(24, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 16)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "City/ST/ZIP "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(32, 184)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 16)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Email"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(32, 264)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 16)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Key"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVerifyEmail
        '
        Me.lblVerifyEmail.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVerifyEmail.Location = New System.Drawing.Point(24, 216)
        Me.lblVerifyEmail.Name = "lblVerifyEmail"
        Me.lblVerifyEmail.Size = New System.Drawing.Size(88, 16)
        Me.lblVerifyEmail.TabIndex = 22
        Me.lblVerifyEmail.Text = "Verify Email"
        Me.lblVerifyEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmail2
        '
        Me.txtEmail2.Location = New System.Drawing.Point(128, 216)
        Me.txtEmail2.Name = "txtEmail2"
        Me.txtEmail2.Size = New System.Drawing.Size(272, 22)
        Me.txtEmail2.TabIndex = 8
        Me.txtEmail2.Text = ""
        '
        'chkDemo
        '
        Me.chkDemo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDemo.Location = New System.Drawing.Point(72, 304)
        Me.chkDemo.Name = "chkDemo"
        Me.chkDemo.Size = New System.Drawing.Size(72, 16)
        Me.chkDemo.TabIndex = 14
        Me.chkDemo.Text = "Demo"
        '
        'pnlKey
        '
        Me.pnlKey.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtKey5, Me.txtKey4, Me.txtKey3, Me.txtKey2, Me.txtKey1})
        Me.pnlKey.Location = New System.Drawing.Point(128, 264)
        Me.pnlKey.Name = "pnlKey"
        Me.pnlKey.Size = New System.Drawing.Size(320, 24)
        Me.pnlKey.TabIndex = 9
        '
        'txtKey5
        '
        Me.txtKey5.Location = New System.Drawing.Point(256, 0)
        Me.txtKey5.MaxLength = 5
        Me.txtKey5.Name = "txtKey5"
        Me.txtKey5.Size = New System.Drawing.Size(56, 22)
        Me.txtKey5.TabIndex = 13
        Me.txtKey5.Text = ""
        '
        'txtKey4
        '
        Me.txtKey4.Location = New System.Drawing.Point(192, 0)
        Me.txtKey4.MaxLength = 5
        Me.txtKey4.Name = "txtKey4"
        Me.txtKey4.Size = New System.Drawing.Size(56, 22)
        Me.txtKey4.TabIndex = 12
        Me.txtKey4.Text = ""
        '
        'txtKey3
        '
        Me.txtKey3.Location = New System.Drawing.Point(128, 0)
        Me.txtKey3.MaxLength = 5
        Me.txtKey3.Name = "txtKey3"
        Me.txtKey3.Size = New System.Drawing.Size(56, 22)
        Me.txtKey3.TabIndex = 11
        Me.txtKey3.Text = ""
        '
        'txtKey2
        '
        Me.txtKey2.Location = New System.Drawing.Point(64, 0)
        Me.txtKey2.MaxLength = 5
        Me.txtKey2.Name = "txtKey2"
        Me.txtKey2.Size = New System.Drawing.Size(56, 22)
        Me.txtKey2.TabIndex = 10
        Me.txtKey2.Text = ""
        '
        'txtKey1
        '
        Me.txtKey1.Location = New System.Drawing.Point(0, 0)
        Me.txtKey1.MaxLength = 5
        Me.txtKey1.Name = "txtKey1"
        Me.txtKey1.Size = New System.Drawing.Size(56, 22)
        Me.txtKey1.TabIndex = 9
        Me.txtKey1.Text = ""
        '
        'lblDemo
        '
        Me.lblDemo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDemo.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemo.Location = New System.Drawing.Point(128, 256)
        Me.lblDemo.Name = "lblDemo"
        Me.lblDemo.Size = New System.Drawing.Size(264, 32)
        Me.lblDemo.TabIndex = 19
        Me.lblDemo.Text = "DEMO Mode"
        Me.lblDemo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlRegButtons
        '
        Me.pnlRegButtons.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnBuyKey, Me.btnCancel, Me.btnRegister})
        Me.pnlRegButtons.Location = New System.Drawing.Point(96, 344)
        Me.pnlRegButtons.Name = "pnlRegButtons"
        Me.pnlRegButtons.Size = New System.Drawing.Size(296, 56)
        Me.pnlRegButtons.TabIndex = 26
        '
        'btnBuyKey
        '
        Me.btnBuyKey.BackColor = System.Drawing.SystemColors.Control
        Me.btnBuyKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuyKey.Location = New System.Drawing.Point(184, 8)
        Me.btnBuyKey.Name = "btnBuyKey"
        Me.btnBuyKey.Size = New System.Drawing.Size(104, 40)
        Me.btnBuyKey.TabIndex = 17
        Me.btnBuyKey.Text = "Purchase Key (WWW)"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(96, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 40)
        Me.btnCancel.TabIndex = 16
        Me.btnCancel.Text = "Cancel"
        '
        'btnRegister
        '
        Me.btnRegister.BackColor = System.Drawing.SystemColors.Control
        Me.btnRegister.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRegister.Location = New System.Drawing.Point(8, 8)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(75, 40)
        Me.btnRegister.TabIndex = 15
        Me.btnRegister.Text = "Register"
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.Location = New System.Drawing.Point(192, 360)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 32)
        Me.btnOK.TabIndex = 18
        Me.btnOK.Text = "OK"
        '
        'txtLName
        '
        Me.txtLName.Location = New System.Drawing.Point(128, 48)
        Me.txtLName.Name = "txtLName"
        Me.txtLName.Size = New System.Drawing.Size(248, 22)
        Me.txtLName.TabIndex = 1
        Me.txtLName.Text = ""
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(32, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 16)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "First Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmRegister
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 15)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(482, 415)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtLName)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.pnlRegButtons)
        Me.Controls.Add(Me.pnlKey)
        Me.Controls.Add(Me.chkDemo)
        Me.Controls.Add(Me.lblVerifyEmail)
        Me.Controls.Add(Me.txtEmail2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtEmail1)
        Me.Controls.Add(Me.txtZip)
        Me.Controls.Add(Me.txtST)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.txtAddr2)
        Me.Controls.Add(Me.txtAddr1)
        Me.Controls.Add(Me.txtFName)
        Me.Controls.Add(Me.lblDemo)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegister"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Software Registration"
        Me.pnlKey.ResumeLayout(False)
        Me.pnlRegButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
