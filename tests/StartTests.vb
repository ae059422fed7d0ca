Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' The main window: start, engine check, the panel buttons and Fernwartung.
''' </summary>
Public Class StartTests
    Inherits Testbasis

    <Fact>
    Sub Start_ZeigtVersionUndWartungspanel()
        Dim frm As frmKomp = Hauptfenster()

        ' My.Application.Info reads the entry assembly: the program's, here the test runner's.
        Assert.Equal("Version (" & Reflection.Assembly.GetEntryAssembly().GetName().Version.ToString() & ")", Suchen(Of Label)(frm, "lblInfo").Text)
        ' Without any click, pMaster already holds exactly one panel, and it is the maintenance
        ' panel.
        Assert.IsType(Of Uctl_compare)(Suchen(Of Panel)(frm, "pMaster").Controls.Cast(Of Control).Single())
        ' With the engine key in place, starting shows no message box.
        Assert.Empty(lstMeldungen)
    End Sub

    <Fact>
    Sub Start_OhneEngine_FragtUndNeinLaesstDasProgrammLaufen()
        ' Testbasis writes this ProgID key in its constructor; deleting it makes the engine check
        ' in the form's Load fail, so the start asks a question.
        Registry.LocalMachine.DeleteSubKeyTree("Software\Classes\DAO.DBEngine.120")

        ' Answering "No" must leave the main window open and visible.
        Dim frm As frmKomp = Hauptfenster(Meldung("No"))

        Assert.Contains("Die Access DBEngine120 ist nicht installiert", lstMeldungen.Single())
        Assert.True(frm.Visible)
    End Sub

    <Fact>
    Sub DBWartung_ZeigtEinNeuesWartungspanel()
        Dim frm As frmKomp = Hauptfenster()
        Klicken(frm, "btnExport")
        ' The old panel is kept so the test can check that switching panels disposes it rather
        ' than only removing it.
        Dim ucAlt As Control = Suchen(Of Panel)(frm, "pMaster").Controls(0)

        Klicken(frm, "btnWartung")

        Assert.IsType(Of Uctl_compare)(Suchen(Of Panel)(frm, "pMaster").Controls.Cast(Of Control).Single())
        Assert.True(ucAlt.IsDisposed)
    End Sub

    <Fact>
    Sub Fernwartung_StartetFastClientUndSchliesst()
        Dim frm As frmKomp = Hauptfenster()

        ' The click starts FastClient.exe from the program folder and then closes the main window.
        Klicken(frm, "BtnOnlineSupport")

        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Sub Fernwartung_OhneFastClient_BleibtOffen()
        Dim frm As frmKomp = Hauptfenster()
        ' Renaming the file makes the start fail; Finally restores it even if the click throws, so
        ' later tests still find the client.
        File.Move(sProgramm & "FastClient.exe", sProgramm & "FastClient.weg")
        Try
            Klicken(frm, "BtnOnlineSupport")
        Finally
            File.Move(sProgramm & "FastClient.weg", sProgramm & "FastClient.exe")
        End Try

        ' When the client cannot be started, the main window stays open.
        Assert.True(frm.Visible)
    End Sub
End Class
