''' <summary>
''' Checks what the first start leaves in the registry, and that a second start neither asks for the
''' licence again nor counts again. Also checks that About and Options read and write the same key.
''' Each test begins after ProgramTest's first start.
''' </summary>
Public Class StartTests
    Inherits ProgramTest

    <Fact>
    Public Sub FirstStartWritesDemoModeAndSecondStartFindsIt()
        Assert.Equal("DEMO-KEY", Stored("SoftwareKey"))
        Assert.Equal("True", Stored("Demo"))
        Assert.Equal("MODE", Stored("LName"))
        Assert.NotNull(Stored("UC1"))
        Assert.NotNull(Stored("UC2"))
        Assert.False(Registered)
        Assert.Equal(1, GetUseCount("MetaTagger"))

        ' Only the splash and the main window are answered; the stored licence answer skips the
        ' question.
        Dim Second As Answerer = Answer("frmSplash", "frmMain")
        Module1.Main()
        Assert.Equal(2, Second.Said.Count)
        Assert.Equal(1, GetUseCount("MetaTagger"))
        Assert.False(Registered)
    End Sub

    <Fact>
    Public Sub LicenceAnswerIsStored()
        Assert.True(CBool(Stored("LicAgreement")))
        Assert.True(LicAgree)
    End Sub

    <Fact>
    Public Sub AboutShowsVersionAndSaveCount()
        Dim Main As New frmMain
        Main.Show()
        Dim About As Answerer = Answer("frmAbout")
        Main.mnuAbout.PerformClick()
        Assert.Contains("Version 1.0.1", About.Said(0))
        Assert.Contains("Save Count =  1", About.Said(0))
    End Sub

    <Fact>
    Public Sub OptionsStoreTheEditorAndDeleteAllBackupFiles()
        Directory.CreateDirectory("BACKUP")
        File.WriteAllText(Path.Combine("BACKUP", "old.htm"), "<html></html>")
        Dim Options As New frmOptions
        Options.Show()
        Options.txtHTMLEditorName.Text = "Pad"
        Options.txtHTMLEditor.Text = "/usr/bin/pad"
        ' "Yes" confirms deleting backups when the box is ticked, and "OK" answers "Options
        ' Saved."
        Dim Sure As Answerer = Answer("Yes", "OK")
        Options.chkDelBak.Checked = True
        Options.btnSaveOptions.PerformClick()
        Assert.Equal("Options Saved.", Sure.Said(1))
        Assert.Empty(Directory.GetFiles("BACKUP"))

        ' A second form reloads its fields from the registry.
        Dim Again As New frmOptions
        Again.Show()
        Assert.Equal("Pad", Again.txtHTMLEditorName.Text)
        Assert.Equal("/usr/bin/pad", Again.txtHTMLEditor.Text)
    End Sub

    <Fact>
    Public Sub OptionsWithoutTheKeySayTheyCannotBeLoadedOrSaved()
        ' With the key gone, both loading and saving fail and the form stays open.
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\MetaTagger")
        Dim Said As Answerer = Answer("OK", "OK")
        Dim Options As New frmOptions
        Options.Show()
        Options.btnSaveOptions.PerformClick()
        Assert.StartsWith("Options could not be loaded: ", Said.Said(0))
        Assert.StartsWith("Options could not be saved: ", Said.Said(1))
        Assert.True(Options.Visible)
    End Sub
End Class
