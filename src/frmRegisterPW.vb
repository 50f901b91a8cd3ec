''' <summary>
''' Dialog that checks a typed password and stores the outcome in the shared RegPWvalid, TempReg and
''' TempWeeks variables, which the caller reads once the form closes. Loading fills the week choices
''' and hides them until CheckBox1 is ticked.
''' </summary>
Public Class frmRegisterPW

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' This is reset first, so a wrong password still closes the form with RegPWvalid False.
        RegPWvalid = False
        If txtPassword.Text = "KEYGEN_PASSWORD" Then
            RegPWvalid = True
            If CheckBox1.Checked Then
                TempReg = True
                ' Val reads leading digits, so "06" gives 6, while text that is not a number gives
                ' 0.
                TempWeeks = CInt(Val(cboTempWeeks.Text))
            Else
                TempReg = False
                TempWeeks = 0
            End If
        End If
        Me.Close()
    End Sub

    Private Sub frmRegisterPW_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cboTempWeeks.Items.Clear()
        cboTempWeeks.Items.Add("01")
        cboTempWeeks.Items.Add("02")
        cboTempWeeks.Items.Add("03")
        cboTempWeeks.Items.Add("04")
        cboTempWeeks.Items.Add("06")
        cboTempWeeks.Items.Add("08")
        cboTempWeeks.Items.Add("12")
        cboTempWeeks.Items.Add("26")
        CheckBox1.Checked = False
        chkchange()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        chkchange()
    End Sub
    Private Sub chkchange()
        If CheckBox1.Checked Then
            cboTempWeeks.Visible = True
            LabelWeeks.Visible = True
        Else
            cboTempWeeks.Visible = False
            LabelWeeks.Visible = False
        End If
        txtPassword.Focus()
    End Sub
End Class
