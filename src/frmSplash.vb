Public Class frmSplash
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmSplash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblVersion.Text = "Version " & PrgVersion
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' The splash is shown modally, so it closes itself when the timer runs out or when clicked.
    ''' </summary>
    Private Sub SplashDone(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick, MyBase.Click, Label1.Click, lblVersion.Click
        Timer1.Enabled = False
        Me.Close()
    End Sub
End Class
