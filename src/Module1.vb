' Sets program-wide defaults in public module fields (version, registration and expiry dates,
' flags, key strings, product code), then shows a splash form and afterwards the main form, each
' modally. Every field is assigned before either form is created, and the main form opens only
' after the splash closes.
#Region " Imports "


Imports System
Imports System.IO
Imports System.Windows.Forms

#End Region

Module Module1

    Public PrgVersion As String
    Public Registered As Boolean
    Public LicAgree As Boolean
    Public RegDate As Date
    Public TempReg As Boolean
    Public TempWeeks As Integer 'max length of TempReg
    Public TempExpDate As Date 'TempReg expiration
    Public BetaTest As Boolean
    Public prgexp As Date
    Public fileloc As String 'html file to open
    Public noHTML As Boolean 'used to note missing tags
    Public noHEAD As Boolean 'used to note missing tags
    Public noBODY As Boolean 'used to note missing tags
    Public SaveChanges As Boolean
    Public FileEdited As Boolean
    Public EncodeEmail As Boolean
    Public UC1key As String
    Public UC2key As String
    Public RegPWvalid As Boolean
    Public ProdCode As String

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on the UI thread.
    ''' </summary>
    <STAThread()> _
    Sub Main()

        BetaTest = False

        PrgVersion = "1.0.1"
        prgexp = #1/1/2099#
        Registered = False
        LicAgree = False
        TempReg = False
        TempExpDate = #12/31/2099#
        RegDate = #1/1/2000#

        ' BetaTest was just set False, so the version stays "1.0.1"; set True, it would read
        ' "1.0.1 beta".
        If BetaTest = True Then PrgVersion = PrgVersion & " beta"

        UC1key = "472184839"
        UC2key = "164398528"
        ProdCode = "A1"

        Dim fspl As New frmSplash
        ' ShowDialog blocks until the splash closes.
        fspl.ShowDialog()

        Dim MTFramework As New frmMain
        MTFramework.ShowDialog()
        ' A modal form is not disposed on close, so it is released here; Main then returns and the
        ' program ends.
        MTFramework.Dispose()

    End Sub

End Module
