Imports System.Reflection

''' <summary>
''' Answers the modal boxes that a test raises, one step at a time: a step names the button to
''' click on the newest modal form or, where that form has no such button, the form's Name to
''' close. What each answered box said is kept in Said. A box no step answers is closed after
''' five seconds and kept as "unanswered: ...", so a test fails instead of hanging.
''' </summary>
Friend Class Answerer
    Implements IDisposable

    Private WithEvents Clock As New Timer
    Private ReadOnly Steps As New Queue(Of String)
    Friend ReadOnly Said As New List(Of String)
    Private Waited As Integer

    Friend Sub New(ByVal ParamArray Answers() As String)
        For Each Answer As String In Answers
            Steps.Enqueue(Answer)
        Next
        Clock.Interval = 100
        Clock.Start()
    End Sub

    Private Sub Clock_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Clock.Tick
        Dim Box As Form = Nothing
        For Each f As Form In Application.OpenForms
            If f.Modal AndAlso f.Visible Then Box = f
        Next
        If Box Is Nothing Then Exit Sub
        Dim Target As Control = Nothing
        If Steps.Count > 0 Then
            Target = FindButton(Box, Steps.Peek())
            If Target Is Nothing AndAlso Box.Name = Steps.Peek() Then Target = Box
        End If
        If Target Is Nothing Then
            Waited += 1
            If Waited < 50 Then Exit Sub
            Said.Add("unanswered: " & Says(Box))
            Box.Close()
        Else
            Steps.Dequeue()
            Said.Add(Says(Box))
            If Target Is Box Then
                Box.BeginInvoke(New MethodInvoker(AddressOf Box.Close))
            Else
                Box.BeginInvoke(New MethodInvoker(AddressOf CType(Target, Button).PerformClick))
            End If
        End If
        Waited = 0
    End Sub

    Private Function FindButton(ByVal Parent As Control, ByVal Caption As String) As Button
        For Each c As Control In Parent.Controls
            If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = Caption Then Return c
            Dim Inner As Button = FindButton(c, Caption)
            If Inner IsNot Nothing Then Return Inner
        Next
        Return Nothing
    End Function

    ' A message box's text, or the texts of a form and its controls.
    Private Function Says(ByVal Box As Control) As String
        Dim Message As FieldInfo = Box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If Message IsNot Nothing Then Return Message.GetValue(Box)
        Dim Text As String = Box.Text
        For Each c As Control In Box.Controls
            Text &= " | " & Says(c)
        Next
        Return Text
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Clock.Dispose()
    End Sub
End Class
