''' <summary>
''' About dialog that fills its version and save-count labels on load, opens a web page via
''' IExplore.exe from the link, and shows the splash form modally when the picture is clicked.
''' </summary>
Public Class frmAbout
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub LinkHomePage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkHomePage.LinkClicked
        Try
            ' Any failure to start the process is caught and reported in a message box rather than
            ' propagated.
            Process.Start("IExplore.exe", "http://www.belvivik.example/software")
        Catch Excep As Exception
            MsgBox("Error launching Internet Explorer")
        End Try
    End Sub

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblVersion.Text = "Version " & PrgVersion
        ' Str puts a leading space before a non-negative number, so with the literal's own
        ' trailing space the label shows two spaces before the count.
        lblUC.Text = "Save Count = " & Str(GetUseCount("MetaTagger"))
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim Splash As New frmSplash()
        ' ShowDialog blocks this handler until the splash form closes.
        Splash.ShowDialog()
    End Sub
End Class
