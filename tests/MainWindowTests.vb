Imports System.Text.RegularExpressions

Public Class MainWindowTests
    Inherits ProgramTest

    ''' <summary>
    ''' The upper-case META NAME and the keywords tag with single-quoted content before its name
    ''' exercise both quote groups in MetaContent and the case-blind MetaPattern.
    ''' </summary>
    Private Const Page As String = "<html>" & vbLf & "<head>" & vbLf & "<title>Old Title</title>" & vbLf & _
        "<META NAME=""Description"" CONTENT=""Old description."">" & vbLf & _
        "<meta content='old, words' name=""keywords"">" & vbLf & "</head>" & vbLf & "<body>Hello</body>" & vbLf & "</html>"

    ''' <summary>
    ''' Each test gets a new main form; ProgramTest's start has already closed the first one.
    ''' </summary>
    Private Main As New frmMain

    Private Function Opened(ByVal Text As String, ByVal ParamArray Answers() As String) As Answerer
        File.WriteAllText("page.htm", Text)
        Main.Show()
        ' The answerer must exist before OpenPage, whose modal boxes would otherwise block the
        ' test.
        Opened = Answer(Answers)
        Main.OpenPage(Path.Combine(Folder, "page.htm"))
    End Function

    Private Function Saved() As String
        Dim Nag As Answerer = Answer("Maybe Later", "OK")
        Main.mnuSave.PerformClick()
        ' An unregistered save raises two boxes; a count of two shows neither was closed as
        ' unanswered.
        Assert.Equal(2, Nag.Said.Count)
        Return File.ReadAllText("page.htm")
    End Function

    <Fact>
    Public Sub OpenShowsTheTitleAndMetaTags()
        Dim Said As Answerer = Opened(Page)
        Assert.Equal("Old Title", Main.txtTitle.Text)
        Assert.Equal("Old description.", Main.txtDescription.Text)
        Assert.Equal("old, words", Main.txtKeywords.Text)
        Assert.False(noHTML Or noHEAD Or noBODY)
        Assert.False(FileEdited)
        Assert.Empty(Said.Said)
    End Sub

    <Fact>
    Public Sub SaveWritesTheTagsKeepsABackupCountsAndNags()
        Opened(Page)
        Main.txtTitle.Text = "New Title"
        Main.txtDescription.Text = "New description."
        Main.txtKeywords.Text = "new, words"
        Assert.True(FileEdited)

        Dim Nag As Answerer = Answer("Maybe Later", "OK")
        Main.mnuSave.PerformClick()
        Assert.Contains("Your file has been saved!", Nag.Said(0))
        ' The count is 2 because the first start in ProgramTest already counted 1.
        Assert.Contains("Save Count =  2", Nag.Said(0))
        Assert.StartsWith("Please Register", Nag.Said(1))
        Assert.Equal(2, GetUseCount("MetaTagger"))
        Assert.False(FileEdited)

        Dim Written As String = File.ReadAllText("page.htm")
        Assert.Contains("<title>New Title</title>", Written)
        Assert.Contains("<meta name=""description"" content=""New description."">", Written)
        Assert.Contains("<meta name=""keywords"" content=""new, words"">", Written)
        ' No "Old" left shows all three tags were replaced in place, not added beside the old
        ' ones.
        Assert.DoesNotContain("Old", Written)
        Assert.Contains("<body>Hello</body>", Written)
        ' The backup holds the page as it was before this save.
        Assert.Equal(Page, File.ReadAllText(Path.Combine("BACKUP", "page.htm")))
    End Sub

    <Fact>
    Public Sub MissingTagsAreNotedAndSaveAddsAHead()
        ' One "OK" answers the missing-tags message, which names HEAD and BODY but not HTML.
        Dim Said As Answerer = Opened("<HTML><p>Hello</p></HTML>", "OK")
        Assert.Contains("<HEAD> <BODY>", Said.Said(0))
        Assert.DoesNotContain("<HTML>", Said.Said(0))
        Assert.True(noHEAD And noBODY)
        Assert.False(noHTML)
        Assert.Equal("", Main.txtTitle.Text)

        Main.txtTitle.Text = "Hello"
        ' With line breaks and their spaces removed, this shows the head went right after <HTML>,
        ' the title went first in it, and the body text was left untouched.
        Assert.Matches("^<HTML>\s*<head>\s*<title>Hello</title>.*</head><p>Hello</p></HTML>$", Regex.Replace(Saved(), "\s*\n\s*", ""))
    End Sub

    <Theory>
    <InlineData("Encode Addresses *", True)>
    <InlineData("Don't Encode Addresses", False)>
    Public Sub AddressesAreListedAndEncodedOnlyWhenAsked(ByVal Button As String, ByVal Encode As Boolean)
        Dim Said As Answerer = Opened(Page.Replace("Hello", "<a href=""mailto:me@example.com"">me@example.com</a> or you@example.org"), Button)
        ' The " |" after the last address comes from Says joining control texts, showing the list
        ' ends there.
        Assert.Contains("me@example.com" & vbCrLf & "you@example.org |", Said.Said(0))
        Assert.Equal(1, Regex.Matches(Said.Said(0), "me@example.com").Count)
        Assert.Equal(Encode, FileEdited)

        Dim Written As String = Saved()
        Assert.Equal(Not Encode, Written.Contains("me@example.com"))
        ' "mailto:" itself stays plain because the pattern starts at the address; only "me@e..."
        ' becomes character references.
        Assert.Equal(Encode, Written.Contains("mailto:&#109;&#101;&#64;&#101;"))
    End Sub

    <Fact>
    Public Sub ClosingWithUnsavedChangesAsksAndSaves()
        Opened(Page)
        Main.txtTitle.Text = "Changed"
        ' "Yes" answers the save question; the other two answer the boxes of the save it starts.
        Dim Question As Answerer = Answer("Yes", "Maybe Later", "OK")
        Main.Close()
        Assert.Contains("save the changes", Question.Said(0))
        Assert.True(SaveChanges)
        Assert.Contains("<title>Changed</title>", File.ReadAllText("page.htm"))
    End Sub

    <Fact>
    Public Sub TheEditorIsStartedWithThePage()
        ' The script writes its first argument to edited.txt; chmod makes it runnable on a
        ' Unix-like system.
        File.WriteAllText("editor.sh", "#!/bin/sh" & vbLf & "echo ""$1"" > """ & Path.Combine(Folder, "edited.txt") & """" & vbLf)
        Process.Start("chmod", "+x editor.sh").WaitForExit()
        Store("HTMLEditorName", "Pad")
        Store("HTMLEditorLocation", Path.Combine(Folder, "editor.sh"))
        Opened(Page)
        Assert.Equal("Edit with Pad", Main.mnuHTMLEditor.Text)
        Main.mnuHTMLEditor.PerformClick()
        ' Process.Start does not wait, so the file is polled for up to 50 × 100 ms.
        For Tries As Integer = 1 To 50
            If File.Exists("edited.txt") Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal(Path.Combine(Folder, "page.htm"), File.ReadAllText("edited.txt").Trim())
    End Sub

    <Fact>
    Public Sub SaveAndEditorNeedAnOpenPageAndTheEditorAStoredProgram()
        Main.Show()
        Dim Said As Answerer = Answer("OK", "OK", "OK")
        Main.mnuSave.PerformClick()
        Main.mnuHTMLEditor.PerformClick()
        Opened(Page)
        Main.mnuHTMLEditor.PerformClick()
        Assert.Equal("Please open a page first.", Said.Said(0))
        Assert.Equal("Please open a page first.", Said.Said(1))
        Assert.Equal("Please pick an HTML editor under Tools > Options.", Said.Said(2))
        ' The refused save left the count at the 1 from start.
        Assert.Equal(1, GetUseCount("MetaTagger"))
    End Sub
End Class
