''' <summary>
''' Each button sets the shared EncodeEmail flag and closes the form, so the caller reads the choice
''' afterwards.
''' </summary>
Public Class frmSpamEmailCheck

    Private Sub btnEncode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEncode.Click
        'Encode
        EncodeEmail = True
        Me.Close()
    End Sub

    Private Sub btnNoEncode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNoEncode.Click
        'No thanks
        EncodeEmail = False
        Me.Close()
    End Sub
End Class
