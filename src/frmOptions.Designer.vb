Partial Class frmOptions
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnSaveOptions As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnPickHTMLEditor As System.Windows.Forms.Button
    Friend WithEvents txtHTMLEditor As System.Windows.Forms.TextBox
    Friend WithEvents txtHTMLEditorName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkDelBak As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtHTMLEditor = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnPickHTMLEditor = New System.Windows.Forms.Button
        Me.btnSaveOptions = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.txtHTMLEditorName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkDelBak = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'txtHTMLEditor
        '
        Me.txtHTMLEditor.Location = New System.Drawing.Point(160, 56)
        Me.txtHTMLEditor.Name = "txtHTMLEditor"
        Me.txtHTMLEditor.Size = New System.Drawing.Size(384, 20)
        Me.txtHTMLEditor.TabIndex = 3
        Me.txtHTMLEditor.Text = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "HTML Editor Location"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnPickHTMLEditor
        '
        Me.btnPickHTMLEditor.BackColor = System.Drawing.SystemColors.Control
        Me.btnPickHTMLEditor.Location = New System.Drawing.Point(552, 56)
        Me.btnPickHTMLEditor.Name = "btnPickHTMLEditor"
        Me.btnPickHTMLEditor.Size = New System.Drawing.Size(24, 24)
        Me.btnPickHTMLEditor.TabIndex = 2
        Me.btnPickHTMLEditor.Text = "..."
        '
        'btnSaveOptions
        '
        Me.btnSaveOptions.BackColor = System.Drawing.SystemColors.Control
        Me.btnSaveOptions.Location = New System.Drawing.Point(128, 152)
        Me.btnSaveOptions.Name = "btnSaveOptions"
        Me.btnSaveOptions.Size = New System.Drawing.Size(136, 40)
        Me.btnSaveOptions.TabIndex = 5
        Me.btnSaveOptions.Text = "Save Options"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Location = New System.Drawing.Point(296, 152)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(128, 40)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.AddExtension = False
        Me.OpenFileDialog1.DefaultExt = "*.exe"
        Me.OpenFileDialog1.InitialDirectory = "C:\"
        Me.OpenFileDialog1.Title = "Default HTML Editor Program"
        '
        'txtHTMLEditorName
        '
        Me.txtHTMLEditorName.Location = New System.Drawing.Point(160, 24)
        Me.txtHTMLEditorName.Name = "txtHTMLEditorName"
        Me.txtHTMLEditorName.Size = New System.Drawing.Size(176, 20)
        Me.txtHTMLEditorName.TabIndex = 1
        Me.txtHTMLEditorName.Text = ""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Name of HTML Editor"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDelBak
        '
        Me.chkDelBak.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDelBak.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDelBak.Location = New System.Drawing.Point(8, 88)
        Me.chkDelBak.Name = "chkDelBak"
        Me.chkDelBak.Size = New System.Drawing.Size(168, 16)
        Me.chkDelBak.TabIndex = 4
        Me.chkDelBak.Text = "Delete ALL backup files"
        '
        'frmOptions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(586, 223)
        Me.Controls.Add(Me.chkDelBak)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtHTMLEditorName)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSaveOptions)
        Me.Controls.Add(Me.btnPickHTMLEditor)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtHTMLEditor)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.ResumeLayout(False)

    End Sub

End Class
