Partial Public Class frmNagScreen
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
    Friend WithEvents btnMaybeLater As System.Windows.Forms.Button
    Friend WithEvents btnBuy As System.Windows.Forms.Button
    Friend WithEvents lblNag As System.Windows.Forms.Label
    Friend WithEvents lblUC As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnMaybeLater = New System.Windows.Forms.Button()
        Me.btnBuy = New System.Windows.Forms.Button()
        Me.lblNag = New System.Windows.Forms.Label()
        Me.lblUC = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnMaybeLater
        '
        Me.btnMaybeLater.BackColor = System.Drawing.SystemColors.Control
        Me.btnMaybeLater.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMaybeLater.Location = New System.Drawing.Point(248, 272)
        Me.btnMaybeLater.Name = "btnMaybeLater"
        Me.btnMaybeLater.Size = New System.Drawing.Size(152, 48)
        Me.btnMaybeLater.TabIndex = 0
        Me.btnMaybeLater.Text = "Maybe Later"
        '
        'btnBuy
        '
        Me.btnBuy.BackColor = System.Drawing.SystemColors.Control
        Me.btnBuy.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuy.Location = New System.Drawing.Point(80, 272)
        Me.btnBuy.Name = "btnBuy"
        Me.btnBuy.Size = New System.Drawing.Size(144, 48)
        Me.btnBuy.TabIndex = 1
        Me.btnBuy.Text = "Buy this software now!"
        '
        'lblNag
        '
        Me.lblNag.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblNag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNag.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNag.Location = New System.Drawing.Point(24, 40)
        Me.lblNag.Name = "lblNag"
        Me.lblNag.Size = New System.Drawing.Size(440, 216)
        Me.lblNag.TabIndex = 2
        Me.lblNag.Text = "Nag.  Nag.  Nag."
        Me.lblNag.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUC
        '
        Me.lblUC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUC.Location = New System.Drawing.Point(16, 8)
        Me.lblUC.Name = "lblUC"
        Me.lblUC.Size = New System.Drawing.Size(464, 24)
        Me.lblUC.TabIndex = 5
        Me.lblUC.Text = "UseCount"
        Me.lblUC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmNagScreen
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.DarkSalmon
        Me.ClientSize = New System.Drawing.Size(496, 341)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblUC)
        Me.Controls.Add(Me.lblNag)
        Me.Controls.Add(Me.btnBuy)
        Me.Controls.Add(Me.btnMaybeLater)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNagScreen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nag Screen"
        Me.ResumeLayout(False)

    End Sub

End Class
