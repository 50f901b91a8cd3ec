' Shows a registration reminder after each save, with the current save count, then either launches
' the purchase page in Internet Explorer or passes on to a second reminder dialog before closing.
Partial Public Class frmNagScreen

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuy.Click

        Try
            ' A failure to start the browser is only reported, so the form still closes below.
            System.Diagnostics.Process.Start("IExplore.exe", "http://www.vendor.example/software")
        Catch ExceptError As System.Exception
            MsgBox("Error launching Internet Explorer")
        End Try
        Me.Close()
    End Sub

    Private Sub btnMaybeLater_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaybeLater.Click
        Dim Dialog As New frmNagScreen2

        ' ShowDialog blocks until the second dialog is dismissed, so this form closes only
        ' afterwards.
        Dialog.ShowDialog()
        Me.Close()
    End Sub

    Private Sub frmNagScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblNag.Text = "Your file has been saved!" & vbCrLf & vbCrLf & _
            "Nag!  Nag!  Nag!" & vbCrLf & vbCrLf & _
            "One time registration is less than $20.  Registration will qualify you for free updates, upgrades, and support!"
        ' Str pads non-negative numbers with a leading space.
        lblUC.Text = "Save Count = " & Str(KeyModule.GetUseCount("MetaTagger"))
    End Sub

End Class
