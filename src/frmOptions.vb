' Lets the user view and change an HTML editor's name and path, stored as two values under
' SOFTWARE\MetaTagger in HKEY_LOCAL_MACHINE, and optionally empty a BACKUP folder. Loading fills
' both text boxes from the registry, and saving writes them back. Backup deletion runs only if
' that write succeeded and the checkbox survived its Yes/No confirmation. Registry errors,
' including a missing key for which OpenSubKey returns Nothing, are caught by the callers and
' shown in a message box.
Option Strict On
Option Explicit On 

Imports System.IO
Imports Microsoft.Win32

Public Class frmOptions

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    Private Sub btnSaveOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveOptions.Click

        Try
            SaveHTMLEditor()
        Catch ex As Exception
            MsgBox("Options could not be saved: " & ex.Message)
            ' Leaving here skips the backup deletion and keeps the form open so the user can
            ' retry.
            Exit Sub
        End Try

        If Me.chkDelBak.Checked = True Then

            ' The path is built from the process's current working directory, so the folder
            ' emptied depends on where the program was started.
            Dim sDirectory As String = Directory.GetCurrentDirectory() + "\BACKUP"

            If Directory.Exists(sDirectory) = False Then
                Directory.CreateDirectory(sDirectory)
            End If

            Dim di As New DirectoryInfo(sDirectory)

            ' Only files directly inside BACKUP are listed, so subfolders are left alone. Each
            ' delete has its own Try so one failing file doesn't stop the rest. Failures are
            ' written only to the console, so "Options Saved." still appears.
            For Each fi As FileInfo In di.GetFiles("*.*")
                Try
                    File.Delete(fi.FullName)
                    Console.WriteLine("Deleted {0}", fi.FullName)
                Catch ex As Exception
                    Console.WriteLine("Error Deleting {0}", fi.FullName)
                    Console.WriteLine("Error: {0}", ex.Message)
                End Try
            Next

        End If

        MsgBox("Options Saved.")

        Me.Close()

    End Sub

    Private Sub btnPickHTMLEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPickHTMLEditor.Click

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Me.txtHTMLEditor.Text = OpenFileDialog1.FileName
        End If

    End Sub

    Private Sub LoadHTMLEditor()

        Me.txtHTMLEditorName.Text = ""
        Me.txtHTMLEditor.Text = ""

        Dim RegKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\MetaTagger", True)

        ' A missing value is created as an empty string, so both values exist after the first
        ' load.
        If RegKey.GetValue("HTMLEditorName") Is Nothing Then
            RegKey.SetValue("HTMLEditorName", "")
        Else
            Me.txtHTMLEditorName.Text = CStr(RegKey.GetValue("HTMLEditorName"))
        End If

        If RegKey.GetValue("HTMLEditorLocation") Is Nothing Then
            RegKey.SetValue("HTMLEditorLocation", "")
        Else
            Me.txtHTMLEditor.Text = CStr(RegKey.GetValue("HTMLEditorLocation"))
        End If

        RegKey.Close()

    End Sub

    Private Sub SaveHTMLEditor()

        Dim RegKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\MetaTagger", True)

        RegKey.SetValue("HTMLEditorName", Me.txtHTMLEditorName.Text)
        RegKey.SetValue("HTMLEditorLocation", Me.txtHTMLEditor.Text)

        RegKey.Close()

    End Sub

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            LoadHTMLEditor()
        Catch ex As Exception
            MsgBox("Options could not be loaded: " & ex.Message)
        End Try
        ' Setting the box to False doesn't prompt, because the handler asks only when the box
        ' becomes checked.
        chkDelBak.Checked = False

        Me.btnSaveOptions.Focus()

    End Sub

    Private Sub chkDelBak_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDelBak.CheckedChanged

        If chkDelBak.Checked = True Then
            Dim msgAnswer As MsgBoxResult

            msgAnswer = MsgBox("Are you really sure that you want to delete all backup files?", MsgBoxStyle.YesNo)

            If msgAnswer = MsgBoxResult.No Then
                ' This raises CheckedChanged again with Checked False, so no second prompt
                ' follows.
                chkDelBak.Checked = False
            End If
        End If

    End Sub

End Class
