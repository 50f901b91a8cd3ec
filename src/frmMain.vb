Imports System.IO
Imports System.Text.RegularExpressions
Imports Microsoft.Win32

Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' The page read from fileloc, with the changes not yet saved.
    Private PageText As String
    Private Const EmailPattern As String = "[\w.+-]+@[\w-]+(\.[\w-]+)+"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' RegChk runs first so that LicAgree holds the stored answer; a refused licence disposes
        ' the form and End stops the whole program, so ShowEditorName runs only once the licence
        ' is accepted.
        RegChk("MetaTagger")
        If LicAgree = False Then
            If MsgBox("Do you accept the MetaTagger license agreement?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                LicenseAgree("MetaTagger", True)
                LicAgree = True
            Else
                Me.Dispose()
                End
            End If
        End If
        ShowEditorName()
    End Sub

    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        ' Asking before the dialog lets unsaved edits be saved while fileloc and PageText still
        ' belong to the current page; cancelling the dialog leaves that page loaded.
        AskSaveChanges()
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            OpenPage(OpenFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Reads the page, notes its missing tags, fills the fields from its title and meta tags and
    ''' offers to encode the e-mail addresses in it.
    ''' </summary>
    Friend Sub OpenPage(ByVal PageFile As String)
        ' fileloc and the no-tag flags are shared state: SavePage, AskSaveChanges and the editor
        ' menu all read fileloc, and SavePage reads noHEAD.
        fileloc = PageFile
        PageText = File.ReadAllText(fileloc)
        ' The \b after the tag name keeps "<header" from counting as "<head", since the "e" after
        ' "head" leaves no word boundary; IgnoreCase lets "<HTML>" count.
        noHTML = Not Regex.IsMatch(PageText, "<html\b", RegexOptions.IgnoreCase)
        noHEAD = Not Regex.IsMatch(PageText, "<head\b", RegexOptions.IgnoreCase)
        noBODY = Not Regex.IsMatch(PageText, "<body\b", RegexOptions.IgnoreCase)
        Dim Missing As String = ""
        If noHTML Then Missing &= " <HTML>"
        If noHEAD Then Missing &= " <HEAD>"
        If noBODY Then Missing &= " <BODY>"
        If Missing <> "" Then MsgBox("This page is missing these tags:" & Missing)

        ' The lazy .*? with Singleline takes the first title even across line breaks; with no
        ' title the match fails, group 1 is "", and the field is cleared.
        Dim Title As Match = Regex.Match(PageText, "<title[^>]*>(.*?)</title>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        txtTitle.Text = Title.Groups(1).Value
        txtDescription.Text = MetaContent("description")
        txtKeywords.Text = MetaContent("keywords")
        ' Filling the three fields raised Field_TextChanged, so the flag is reset here to mark the
        ' page as loaded; SpamCheck may set it again.
        FileEdited = False

        SpamCheck()
    End Sub

    Private Function MetaPattern(ByVal MetaName As String) As String
        ' The name attribute may follow other attributes and may be quoted or bare. The \b stops
        ' "description" from matching "descriptions". MetaName is used as regex text.
        Return "<meta\s[^>]*name\s*=\s*[""']?" & MetaName & "\b[^>]*>"
    End Function

    ' The content of the page's meta tag of that name, or "" where the page has none.
    Private Function MetaContent(ByVal MetaName As String) As String
        ' With no matching tag, Tag.Value is "", the second match fails, and both groups give "".
        Dim Tag As Match = Regex.Match(PageText, MetaPattern(MetaName), RegexOptions.IgnoreCase)
        Dim Content As Match = Regex.Match(Tag.Value, "content\s*=\s*(""([^""]*)""|'([^']*)')", RegexOptions.IgnoreCase)
        ' Double-quoted content fills group 2 and single-quoted content fills group 3. Only one
        ' can succeed, so joining them returns whichever matched; for content='old, words' this is
        ' "old, words". Unquoted content gives "".
        Return Content.Groups(2).Value & Content.Groups(3).Value
    End Function

    Private Sub SpamCheck()
        Dim Found As New List(Of String)
        ' Found keeps first-seen order and drops repeats, so an address in both a mailto: link and
        ' its text is listed once.
        For Each Address As Match In Regex.Matches(PageText, EmailPattern)
            If Not Found.Contains(Address.Value) Then Found.Add(Address.Value)
        Next
        If Found.Count = 0 Then Exit Sub

        Dim Dialog As New frmSpamEmailCheck
        Dialog.TextBox1.Text = String.Join(vbCrLf, Found.ToArray())
        ' The dialog sets the shared EncodeEmail flag, so it is cleared first; only a True seen
        ' after the dialog closes leads to encoding.
        EncodeEmail = False
        Dialog.ShowDialog()
        Dialog.Dispose()
        If EncodeEmail = True Then
            ' The replace runs the pattern again over the whole page, so every occurrence is
            ' encoded; the change stays in memory until SavePage writes it.
            PageText = Regex.Replace(PageText, EmailPattern, AddressOf EncodeAddress)
            FileEdited = True
        End If
    End Sub

    ' Each character becomes a character reference, so a browser still shows the address.
    Private Function EncodeAddress(ByVal Address As Match) As String
        Dim Encoded As String = ""
        For Each c As Char In Address.Value
            ' AscW gives the UTF-16 code, so "me@" becomes "&#109;&#101;&#64;".
            Encoded &= "&#" & AscW(c) & ";"
        Next
        Return Encoded
    End Function

    Private Sub Field_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTitle.TextChanged, txtDescription.TextChanged, txtKeywords.TextChanged
        ' Edits made by OpenPage itself also set the flag; OpenPage resets it afterwards.
        FileEdited = True
    End Sub

    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        SavePage()
    End Sub

    ''' <summary>
    ''' Backs up the page on disk, writes it with the fields' title and meta tags and counts the
    ''' save; in demo mode the nag screen follows.
    ''' </summary>
    Private Sub SavePage()
        ' A fileloc of Nothing also passes this test, because VB compares Nothing equal to "".
        If fileloc = "" Then
            MsgBox("Please open a page first.")
            Exit Sub
        End If

        ' The same folder that Options empties.
        Dim sDirectory As String = Directory.GetCurrentDirectory() + "\BACKUP"
        ' The backup folder sits under the current directory, not beside the page.
        If Directory.Exists(sDirectory) = False Then
            Directory.CreateDirectory(sDirectory)
        End If
        ' The copy is taken from disk before writing, so the backup holds the last saved page.
        ' Overwrite is True, so pages with the same file name from different folders share one
        ' backup.
        File.Copy(fileloc, sDirectory + "\" + Path.GetFileName(fileloc), True)

        If noHEAD Then
            ' A failed match stands at 0 with length 0, so without <html> the head goes on top.
            Dim HtmlTag As Match = Regex.Match(PageText, "<html\b[^>]*>", RegexOptions.IgnoreCase)
            PageText = PageText.Insert(HtmlTag.Index + HtmlTag.Length, Environment.NewLine & "<head>" & Environment.NewLine & "</head>")
            ' Clearing the flag keeps a second save from adding another head; SetTag's fallback
            ' needs this head to insert after.
            noHEAD = False
        End If
        ' Missing tags go in just after <head>, so the last one set comes first.
        SetTag(MetaPattern("keywords"), "<meta name=""keywords"" content=""" & txtKeywords.Text & """>")
        SetTag(MetaPattern("description"), "<meta name=""description"" content=""" & txtDescription.Text & """>")
        SetTag("<title[^>]*>.*?</title>", "<title>" & txtTitle.Text & "</title>")
        ' The whole in-memory page is written, including any addresses encoded when it was opened.
        File.WriteAllText(fileloc, PageText)

        ' A save is counted only after the file is written; saves that stop early do not count.
        UseCountIncrement("MetaTagger")
        FileEdited = False
        If Registered = False Then
            Dim Nag As New frmNagScreen
            Nag.ShowDialog()
            Nag.Dispose()
        End If
    End Sub

    Private Sub SetTag(ByVal Pattern As String, ByVal NewTag As String)
        Dim OldTag As Match = Regex.Match(PageText, Pattern, RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        If OldTag.Success Then
            ' Only the first match is replaced, at its own index; Singleline lets a title spanning
            ' lines be replaced whole.
            PageText = PageText.Remove(OldTag.Index, OldTag.Length).Insert(OldTag.Index, NewTag)
        Else
            ' SavePage has already made sure a head exists. A failed match would stand at 0 and
            ' put the tag at the top.
            Dim HeadTag As Match = Regex.Match(PageText, "<head\b[^>]*>", RegexOptions.IgnoreCase)
            PageText = PageText.Insert(HeadTag.Index + HeadTag.Length, Environment.NewLine & NewTag)
        End If
    End Sub

    Private Sub AskSaveChanges()
        If FileEdited = True Then
            ' The answer is kept in the shared SaveChanges. On No the edits are dropped, and
            ' closing still goes ahead because Closing never cancels.
            SaveChanges = (MsgBox("Do you want to save the changes to " & fileloc & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes)
            If SaveChanges = True Then SavePage()
        End If
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Both the Exit menu and the window's close box reach this, so each one offers to save.
        AskSaveChanges()
    End Sub

    Private Function EditorSetting(ByVal ValueName As String) As String
        ' The key is opened read-only and closed on each call, so values changed in Options are
        ' seen on the next call; a missing value reads as "".
        Dim RegKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\MetaTagger")
        EditorSetting = CStr(RegKey.GetValue(ValueName, ""))
        RegKey.Close()
    End Function

    Private Sub ShowEditorName()
        ' Called on Load and again after Options, so the caption follows the stored editor name.
        Dim EditorName As String = EditorSetting("HTMLEditorName")
        If EditorName = "" Then
            mnuHTMLEditor.Text = "HTML Editor"
        Else
            mnuHTMLEditor.Text = "Edit with " & EditorName
        End If
    End Sub

    Private Sub mnuHTMLEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHTMLEditor.Click
        Dim EditorLocation As String = EditorSetting("HTMLEditorLocation")
        ' A page is checked before the editor, so with neither, only the open-page message shows.
        If fileloc = "" Then
            MsgBox("Please open a page first.")
        ElseIf EditorLocation = "" Then
            MsgBox("Please pick an HTML editor under Tools > Options.")
        Else
            Try
                ' The quotes keep a path with spaces as one argument. Any failure to start is
                ' reported in a message box instead of being thrown.
                Process.Start(EditorLocation, ControlChars.Quote & fileloc & ControlChars.Quote)
            Catch ex As Exception
                MsgBox("Error launching " & EditorLocation)
            End Try
        End If
    End Sub

    Private Sub mnuOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions.Click
        Dim Dialog As New frmOptions
        Dialog.ShowDialog()
        Dialog.Dispose()
        ' Rereading after the dialog shows a renamed editor in the menu at once.
        ShowEditorName()
    End Sub

    Private Sub mnuRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRegister.Click
        Dim Dialog As New frmRegister
        Dialog.ShowDialog()
        Dialog.Dispose()
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Dim Dialog As New frmAbout
        Dialog.ShowDialog()
        Dialog.Dispose()
    End Sub
End Class
