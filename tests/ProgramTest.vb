''' <summary>
''' Each test starts the program on an empty MetaTagger key, as a first start does: the splash
''' is closed, the licence accepted and the main window closed again, leaving demo mode.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Private ReadOnly Answerers As New List(Of Answerer)

    ' A fresh folder of the test's own, where pages are written and BACKUP is made.
    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        Directory.SetCurrentDirectory(Folder)
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\MetaTagger", False)
        fileloc = Nothing
        FileEdited = False
        Dim Start As Answerer = Answer("frmSplash", "Yes", "frmMain")
        Module1.Main()
        Assert.Equal(3, Start.Said.Count)
    End Sub

    Protected Function Stored(ByVal ValueName As String) As String
        Dim RK As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\MetaTagger", True)
        Stored = RK.GetValue(ValueName)
        RK.Close()
    End Function

    Protected Sub Store(ByVal ValueName As String, ByVal Value As Object)
        Dim RK As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\MetaTagger", True)
        RK.SetValue(ValueName, Value)
        RK.Close()
    End Sub

    Friend Function Answer(ByVal ParamArray Steps() As String) As Answerer
        Answer = New Answerer(Steps)
        Answerers.Add(Answer)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each a As Answerer In Answerers
            a.Dispose()
        Next
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
            f.Dispose()
        Next
        Directory.SetCurrentDirectory(Path.GetTempPath())
        Directory.Delete(Folder, True)
    End Sub
End Class
