''' <summary>
''' The register form and the key check behind it. Every key here is refused: no test makes a
''' valid key.
''' </summary>
Public Class RegisterTests
    Inherits ProgramTest

    ''' <summary>
    ''' Shows the form, clears the demo box, fills every required field and puts five key parts in
    ''' the five boxes; Key needs at least five items.
    ''' </summary>
    Private Function FilledIn(ByVal ParamArray Key() As String) As frmRegister
        Dim Reg As New frmRegister
        Reg.Show()
        Reg.chkDemo.Checked = False
        Reg.txtFName.Text = "John"
        Reg.txtLName.Text = "Smith"
        Reg.txtAddr1.Text = "1 Main St"
        Reg.txtCity.Text = "Springfield"
        Reg.txtST.Text = "il"
        Reg.txtZip.Text = "62701"
        Reg.txtEmail1.Text = "john@example.com"
        Reg.txtEmail2.Text = "john@example.com"
        Reg.txtKey1.Text = Key(0)
        Reg.txtKey2.Text = Key(1)
        Reg.txtKey3.Text = Key(2)
        Reg.txtKey4.Text = Key(3)
        Reg.txtKey5.Text = Key(4)
        Return Reg
    End Function

    <Fact>
    Public Sub WrongKeyIsRefusedAndDemoModeRestored()
        Dim Reg As frmRegister = FilledIn("12345", "A1BCD", "EFG4H", "IJPKL", "R6PZ5")
        Dim Refused As Answerer = Answer("OK", "OK")
        Reg.btnRegister.PerformClick()
        Assert.Contains("invalid", Refused.Said(0))
        Assert.Contains("not valid", Refused.Said(1))
        Assert.False(Registered)
        ' A refusal writes the demo values back to both the registry and the form.
        Assert.Equal("DEMO-KEY", Stored("SoftwareKey"))
        Assert.Equal("DEMO", Stored("FName"))
        Assert.Equal("DEMO", Reg.txtFName.Text)
        Assert.True(Reg.chkDemo.Checked)
    End Sub

    <Fact>
    Public Sub MissingRequiredFieldsAreRefused()
        Dim Reg As frmRegister = FilledIn("12345", "A1BCD", "EFG4H", "IJPKL", "R6PZ5")
        Reg.txtCity.Text = ""
        Dim Refused As Answerer = Answer("OK")
        Reg.btnRegister.PerformClick()
        Assert.Equal("Required fields are not filled in!", Refused.Said(0))
        Assert.Equal("DEMO-KEY", Stored("SoftwareKey"))
        ' The refused form leaves the demo values from the first start in place.
        Assert.Equal("MODE", Stored("LName"))
    End Sub

    <Fact>
    Public Sub KeyGeneratorRefusesAWrongPassword()
        ' An all-"XXXXX" key brings up the KeyGen password prompt instead of a key check; a
        ' refused password leaves the key boxes as typed.
        Dim Reg As frmRegister = FilledIn("XXXXX", "XXXXX", "XXXXX", "XXXXX", "XXXXX")
        Dim Password As Answerer = Answer("OK")
        Reg.btnRegister.PerformClick()
        Assert.StartsWith("KeyGen Password", Password.Said(0))
        Assert.False(RegPWvalid)
        Assert.Equal("XXXXX", Reg.txtKey1.Text)
        Assert.Equal("XXXXX", Reg.txtKey5.Text)
    End Sub

    <Theory>
    <InlineData("SoftwareKey", "12345-ABCDE")>
    <InlineData("SoftwareKey", "X2345 A1BCD EFG4H IJPKL R6PZ5")>
    <InlineData("SoftwareKey", "0FZZA B1BCD EFG4H IJPKL R6PZ5")>
    <InlineData("LName", "S")>
    <InlineData("Address1", "")>
    Public Sub RegChkRefusesMalformedRegistrations(ByVal ValueName As String, ByVal Value As String)
        ' A full registration is stored first, then one value is spoiled per row: a short
        ' hyphenated key, two altered key groups, a one-letter last name, or an empty address.
        Store("Demo", False)
        Store("FName", "John")
        Store("LName", "Smith")
        Store("Address1", "1 Main St")
        Store("City", "Springfield")
        Store("ST", "IL")
        Store("ZIP", "62701")
        Store("Email", "john@example.com")
        Store("SoftwareKey", "12345 A1BCD EFG4H IJPKL R6PZ5")
        Store(ValueName, Value)
        Dim Refused As Answerer = Answer("OK")
        RegChk("MetaTagger")
        Assert.Contains("invalid", Refused.Said(0))
        Assert.False(Registered)
        Assert.Equal("DEMO-KEY", Stored("SoftwareKey"))
        ' Demo reads back as the string "True".
        Assert.Equal("True", Stored("Demo"))
    End Sub
End Class
