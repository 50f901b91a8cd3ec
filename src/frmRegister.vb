Option Strict Off
Option Explicit On

Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Imports System.Data.OleDb

''' <summary>
''' Form that shows the registrant details and software key stored in the registry, picks one of
''' three layouts from the shared Registered and TempReg flags, and on Register either builds a key
''' from the entered details or saves the entered key and checks it.
''' </summary>
Public Class frmRegister
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes without saving anything, but any empty or DEMO-KEY values that LoadRegistration
    ''' seeded into the registry during Load stay written.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnBuyKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuyKey.Click

        Try
            ' Starts a browser process with a fixed page; any exception from Process.Start, such
            ' as the executable not being found, only produces a message box.
            System.Diagnostics.Process.Start("IExplore.exe", "http://www.belvivik.com/software")
        Catch ex As Exception
            MsgBox("Error launching Internet Explorer")
        End Try

    End Sub

    Private Sub frmRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Fields are filled from the registry before the layout is chosen, because
        ' LoadRegistration also sets chkDemo and clears Registered when no key is stored.
        LoadRegistration()

        If Registered = True Then
            ' Fully registered: every field becomes read-only, OK replaces the register buttons
            ' and the demo box is hidden.
            If TempReg = False Then
                'fully registered, not a temp license
                pnlRegButtons.Visible = False
                btnOK.Visible = True
                chkDemo.Checked = False
                chkDemo.Visible = False
                txtFName.ReadOnly = True
                txtLName.ReadOnly = True
                txtAddr1.ReadOnly = True
                txtAddr2.ReadOnly = True
                txtCity.ReadOnly = True
                txtST.ReadOnly = True
                txtZip.ReadOnly = True
                txtEmail1.ReadOnly = True
                lblVerifyEmail.Visible = False
                txtEmail2.Visible = False
                txtEmail2.ReadOnly = True
                txtKey1.ReadOnly = True
                txtKey2.ReadOnly = True
                txtKey3.ReadOnly = True
                txtKey4.ReadOnly = True
                txtKey5.ReadOnly = True
                Me.Text = "Software Registration"
            Else
                'temp registration
                pnlRegButtons.Visible = True
                ' Temporary licence: the fields stay editable so a full key can be entered, and
                ' the demo box is hidden so demo mode cannot be chosen.
                btnOK.Visible = False
                chkDemo.Checked = False
                chkDemo.Visible = False
                txtFName.ReadOnly = False
                txtLName.ReadOnly = False
                txtAddr1.ReadOnly = False
                txtAddr2.ReadOnly = False
                txtCity.ReadOnly = False
                txtST.ReadOnly = False
                txtZip.ReadOnly = False
                txtEmail1.ReadOnly = False
                lblVerifyEmail.Visible = True
                txtEmail2.Visible = True
                txtEmail2.ReadOnly = False
                txtKey1.ReadOnly = False
                txtKey2.ReadOnly = False
                txtKey3.ReadOnly = False
                txtKey4.ReadOnly = False
                txtKey5.ReadOnly = False
                ' Format renders TempExpDate as a two-digit month, two-digit day and four-digit
                ' year separated by slashes.
                Me.Text = "Software Registration - expires on " + Format(TempExpDate, "MM/dd/yyyy")
            End If
        Else
            'demo mode
            pnlRegButtons.Visible = True
            ' Not registered: the demo box is checked and shown so the user can untick it to enter
            ' details.
            btnOK.Visible = False
            chkDemo.Checked = True
            chkDemo.Visible = True
            txtFName.ReadOnly = False
            txtLName.ReadOnly = False
            txtAddr1.ReadOnly = False
            txtAddr2.ReadOnly = False
            txtCity.ReadOnly = False
            txtST.ReadOnly = False
            txtZip.ReadOnly = False
            txtEmail1.ReadOnly = False
            lblVerifyEmail.Visible = True
            txtEmail2.Visible = True
            txtEmail2.ReadOnly = False
            txtKey1.ReadOnly = False
            txtKey2.ReadOnly = False
            txtKey3.ReadOnly = False
            txtKey4.ReadOnly = False
            txtKey5.ReadOnly = False
        End If
        ' CheckedChanged fires only when the value actually changes, so DemoChkBtn may not have
        ' run yet; this call makes sure the Enabled state and text always match the final chkDemo
        ' value.
        DemoChkBtn()

    End Sub

    ''' <summary>
    ''' Blanks every field, then reads each value from the subkey under HKLM; a missing value is
    ''' created as an empty string and leaves its field blank.
    ''' </summary>
    Private Sub LoadRegistration()

        txtFName.Text = ""
        txtLName.Text = ""
        txtAddr1.Text = ""
        txtAddr2.Text = ""
        txtCity.Text = ""
        txtST.Text = ""
        txtZip.Text = ""
        txtEmail1.Text = ""
        txtEmail2.Text = ""
        txtKey1.Text = ""
        txtKey2.Text = ""
        txtKey3.Text = ""
        txtKey4.Text = ""
        txtKey5.Text = ""

        ' Open the MetaTagger Value in the Registry.
        Dim RK As RegistryKey
        ' Opened writable because missing values are seeded and bad keys are reset below; writing
        ' under HKLM needs permission to that key.
        RK = Registry.LocalMachine.OpenSubKey("SOFTWARE\MetaTagger", True)

        Dim RetVal As String

        If RK.GetValue("FName") Is Nothing Then
            RK.SetValue("FName", "")
        Else
            RetVal = RK.GetValue("FName")
            txtFName.Text = RetVal
        End If

        If RK.GetValue("LName") Is Nothing Then
            RK.SetValue("LName", "")
        Else
            RetVal = RK.GetValue("LName")
            txtLName.Text = RetVal
        End If

        If RK.GetValue("Address1") Is Nothing Then
            RK.SetValue("Address1", "")
        Else
            RetVal = RK.GetValue("Address1")
            txtAddr1.Text = RetVal
        End If

        If RK.GetValue("Address2") Is Nothing Then
            RK.SetValue("Address2", "")
        Else
            RetVal = RK.GetValue("Address2")
            txtAddr2.Text = RetVal
        End If

        If RK.GetValue("City") Is Nothing Then
            RK.SetValue("City", "")
        Else
            RetVal = RK.GetValue("City")
            txtCity.Text = RetVal
        End If

        If RK.GetValue("ST") Is Nothing Then
            RK.SetValue("ST", "")
        Else
            RetVal = RK.GetValue("ST")
            txtST.Text = RetVal
        End If

        If RK.GetValue("ZIP") Is Nothing Then
            RK.SetValue("ZIP", "")
        Else
            RetVal = RK.GetValue("ZIP")
            txtZip.Text = RetVal
        End If

        If RK.GetValue("Email") Is Nothing Then
            RK.SetValue("Email", "")
        Else
            RetVal = RK.GetValue("Email")
            txtEmail1.Text = RetVal
            ' The stored email fills both boxes so the match check in btnRegister_Click passes
            ' without retyping.
            txtEmail2.Text = RetVal
        End If

        ' A missing key is seeded as DEMO-KEY and this is the only branch that clears Registered;
        ' the other branches leave Registered as it was set before.
        If RK.GetValue("SoftwareKey") Is Nothing Then
            RK.SetValue("SoftwareKey", "DEMO-KEY")
            Registered = False
        Else
            RetVal = RK.GetValue("SoftwareKey")
            ' Any stored key that is not exactly 29 characters is treated as demo, and unless it
            ' is DEMO-KEY it is overwritten. Otherwise it is split into five 5-character groups at
            ' offsets 0, 6, 12, 18 and 24, skipping one separator each; e.g. "AAAAA BBBBB CCCCC
            ' DDDDD EEEEE" puts "CCCCC" in txtKey3. The separator characters are not checked.
            If RetVal.Length <> 29 Then
                If RetVal <> "DEMO-KEY" Then
                    MsgBox("Invalid Software Key!  The Key has been set back to DEMO mode.")
                    RK.SetValue("SoftwareKey", "DEMO-KEY")
                End If
                chkDemo.Checked = True
            Else
                txtKey1.Text = RetVal.Substring(0, 5)
                txtKey2.Text = RetVal.Substring(6, 5)
                txtKey3.Text = RetVal.Substring(12, 5)
                txtKey4.Text = RetVal.Substring(18, 5)
                txtKey5.Text = RetVal.Substring(24, 5)
                chkDemo.Checked = False
            End If
        End If

        ' Closed here; btnRegister_Click opens its own handle.
        RK.Close()

    End Sub

    ''' <summary>
    ''' Runs for every toggle, including the assignments made in Load and LoadRegistration.
    ''' </summary>
    Private Sub chkDemo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDemo.CheckedChanged
        DemoChkBtn()
    End Sub

    ''' <summary>
    ''' When checked, the names become DEMO and MODE, other fields are blanked and disabled, and the
    ''' key panel is hidden. When unchecked, the fields are only re-enabled: the cleared text is not
    ''' restored, so the user has to retype it.
    ''' </summary>
    Private Sub DemoChkBtn()
        If chkDemo.Checked = True Then
            txtFName.Text = "DEMO"
            txtFName.Enabled = False
            txtLName.Text = "MODE"
            txtLName.Enabled = False
            txtAddr1.Text = ""
            txtAddr1.Enabled = False
            txtAddr2.Text = ""
            txtAddr2.Enabled = False
            txtCity.Text = ""
            txtCity.Enabled = False
            txtST.Text = ""
            txtST.Enabled = False
            txtZip.Text = ""
            txtZip.Enabled = False
            txtEmail1.Text = ""
            txtEmail1.Enabled = False
            txtEmail2.Text = ""
            txtEmail2.Enabled = False
            lblDemo.Visible = True
            pnlKey.Visible = False
        Else
            txtFName.Enabled = True
            txtLName.Enabled = True
            txtAddr1.Enabled = True
            txtAddr2.Enabled = True
            txtCity.Enabled = True
            txtST.Enabled = True
            txtZip.Enabled = True
            txtEmail1.Enabled = True
            txtEmail2.Enabled = True
            lblDemo.Visible = False
            pnlKey.Visible = True
        End If
        ' Forces an immediate repaint so the change shows before the handler returns.
        Me.Refresh()
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click

        ' Uppercasing first makes the sentinel comparison independent of the case typed, and
        ' stores both the key and the state in upper case.
        txtKey1.Text = txtKey1.Text.ToUpper
        txtKey2.Text = txtKey2.Text.ToUpper
        txtKey3.Text = txtKey3.Text.ToUpper
        txtKey4.Text = txtKey4.Text.ToUpper
        txtKey5.Text = txtKey5.Text.ToUpper
        txtST.Text = txtST.Text.ToUpper

        Dim MyKey As String
        Dim GoodData As Boolean

        ' Each group is trimmed and joined with single spaces, so five full groups give the 29
        ' characters LoadRegistration accepts; shorter groups give a shorter string.
        MyKey = Trim(txtKey1.Text) + " "
        MyKey = MyKey + Trim(txtKey2.Text) + " "
        MyKey = MyKey + Trim(txtKey3.Text) + " "
        MyKey = MyKey + Trim(txtKey4.Text) + " "
        MyKey = MyKey + Trim(txtKey5.Text)

        Dim RK As RegistryKey
        Dim DoUpdate As Boolean

        ' A key of all X groups asks for a key to be generated instead of saved.
        If MyKey = "XXXXX XXXXX XXXXX XXXXX XXXXX" Then
            'create the Key
            GoodData = True
            ' Each required field needs at least two characters and the two emails must match;
            ' Address2 is optional. The generator below reads the second character of the names,
            ' the city, the state and Addr1, so a one-character value would throw.
            If txtLName.Text.Length < 2 Then GoodData = False
            If txtFName.Text.Length < 2 Then GoodData = False
            If txtAddr1.Text.Length < 2 Then GoodData = False
            If txtCity.Text.Length < 2 Then GoodData = False
            If txtST.Text.Length < 2 Then GoodData = False
            If txtZip.Text.Length < 2 Then GoodData = False
            If txtEmail1.Text <> txtEmail2.Text Then GoodData = False
            If txtEmail1.Text.Length < 2 Then GoodData = False
            If GoodData = True Then

                ' The flag is reset before the dialog opens, so generation happens only if
                ' frmRegisterPW sets it True during ShowDialog.
                RegPWvalid = False
                Dim RegPW As New frmRegisterPW
                RegPW.ShowDialog()
                If RegPWvalid = True Then
                    Dim MyNum As Integer
                    Dim MyNumStr As String
                    txtKey1.Text = ""
                    ' TempReg chooses the set for the first character (odd or even digits) and for
                    ' the fifth character (one of two letter sets).
                    If TempReg = True Then
                        'key creation routine
                        'First 5 of the key
                        MyNum = Int(5 * Rnd())
                        ' Int(5 * Rnd()) yields 0 to 4, one index per digit in the five-character
                        ' string.
                        MyNumStr = "13579"
                        txtKey1.Text = MyNumStr.Substring(MyNum, 1)
                        MyNumStr = AlphaDate(Now)
                        ' Appends characters 1 and 2, then character 0, of the AlphaDate result;
                        ' e.g. "QRS" adds "RSQ". AlphaDate must return at least three characters.
                        txtKey1.Text += MyNumStr.Substring(1, 2) + MyNumStr.Substring(0, 1)
                        ' Int(13 * Rnd()) yields 0 to 12, covering all 13 letters, so group one
                        ' ends at five characters.
                        MyNum = Int(13 * Rnd())
                        MyNumStr = "BDFHJLNPRTVXZ"
                        txtKey1.Text += MyNumStr.Substring(MyNum, 1)
                    Else
                        MyNum = Int(5 * Rnd())
                        MyNumStr = "02468"
                        txtKey1.Text = MyNumStr.Substring(MyNum, 1)
                        MyNumStr = AlphaDate(Now)
                        txtKey1.Text += MyNumStr.Substring(1, 2) + MyNumStr.Substring(0, 1)
                        MyNum = Int(13 * Rnd())
                        MyNumStr = "ACEGIKMOQSUWY"
                        txtKey1.Text += MyNumStr.Substring(MyNum, 1)
                    End If
                    txtKey1.Refresh()
                    ' Group two is "A1", then "G" shifted by TempWeeks, then the first two
                    ' last-name letters shifted by 13 and -7.
                    txtKey2.Text = "A1"
                    txtKey2.Text += CharIncrementOrDecrement("G", TempWeeks)
                    txtKey2.Text += CharIncrementOrDecrement(txtLName.Text.Substring(0, 1), 13)
                    txtKey2.Text += CharIncrementOrDecrement(txtLName.Text.Substring(1, 1), -7)
                    txtKey2.Refresh()
                    ' Group three uses the first-name letters in swapped order, a literal 4, then
                    ' the first two city letters.
                    txtKey3.Text = CharIncrementOrDecrement(txtFName.Text.Substring(1, 1), 9)
                    txtKey3.Text += CharIncrementOrDecrement(txtFName.Text.Substring(0, 1), 7)
                    txtKey3.Text += "4"
                    txtKey3.Text += CharIncrementOrDecrement(txtCity.Text.Substring(0, 1), 11)
                    txtKey3.Text += CharIncrementOrDecrement(txtCity.Text.Substring(1, 1), -6)
                    txtKey3.Refresh()
                    ' Group four uses the two state letters, a literal P, then the first two Addr1
                    ' characters in swapped order.
                    txtKey4.Text = CharIncrementOrDecrement(txtST.Text.Substring(0, 1), 11)
                    txtKey4.Text += CharIncrementOrDecrement(txtST.Text.Substring(1, 1), -6)
                    txtKey4.Text += "P"
                    txtKey4.Text += CharIncrementOrDecrement(txtAddr1.Text.Substring(1, 1), 7)
                    txtKey4.Text += CharIncrementOrDecrement(txtAddr1.Text.Substring(0, 1), 9)
                    txtKey4.Refresh()
                    ' Group five is fixed. Nothing is saved on this path; the generated key is
                    ' only displayed, and a second Register click stores it.
                    txtKey5.Text = "R6PZ5"
                    txtKey5.Refresh()
                End If
            Else
                MsgBox("Required fields are not filled in!")
            End If
        Else

            ' Save path, for any key other than the sentinel.
            DoUpdate = True

            GoodData = True
            If txtLName.Text.Length < 2 Then GoodData = False
            If txtFName.Text.Length < 2 Then GoodData = False
            If txtAddr1.Text.Length < 2 Then GoodData = False
            If txtCity.Text.Length < 2 Then GoodData = False
            If txtST.Text.Length < 2 Then GoodData = False
            If txtZip.Text.Length < 2 Then GoodData = False
            If txtEmail1.Text <> txtEmail2.Text Then GoodData = False
            If txtEmail1.Text.Length < 2 Then GoodData = False
            If GoodData = False Then
                DoUpdate = False
                MsgBox("Required fields are not filled in!")
            End If

            If DoUpdate = True Then
                ' Open the MetaTagger Value in the Registry.
                RK = Registry.LocalMachine.OpenSubKey("SOFTWARE\MetaTagger", True)
                ' The Demo value records the checkbox state next to the details.
                If chkDemo.Checked = True Then
                    RK.SetValue("Demo", True)
                Else
                    RK.SetValue("Demo", False)
                End If
                RK.SetValue("LName", txtLName.Text)
                RK.SetValue("FName", txtFName.Text)
                RK.SetValue("Address1", txtAddr1.Text)
                RK.SetValue("Address2", txtAddr2.Text)
                RK.SetValue("City", txtCity.Text)
                RK.SetValue("ST", txtST.Text)
                RK.SetValue("ZIP", txtZip.Text)
                RK.SetValue("Email", txtEmail1.Text)
                ' The joined key is stored as typed, even when it is shorter than 29 characters.
                RK.SetValue("SoftwareKey", MyKey)
                RK.Close()
                ' RegChk runs after Close, so it reads the values just written, and Registered is
                ' read straight after it.
                RegChk("MetaTagger")
                If Registered = True Then
                    ' End terminates the whole application at once, which matches the message that
                    ' a restart is needed.
                    MsgBox("Registration Information Accepted.  MetaTagger must be restarted to complete registration.")
                    End
                Else
                    ' Reloading shows the stored data again; the rejected key stays stored unless
                    ' its length is not 29, in which case LoadRegistration resets it to DEMO-KEY.
                    LoadRegistration()
                    MsgBox("Sorry!  Your registration information is not valid.")
                End If
            End If
        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' OK is visible only in the fully registered layout, where nothing can be edited.
        Me.Close()
    End Sub

End Class
