Imports System.IO
Imports ICSharpCode.SharpZipLib.Zip
Imports Microsoft.Win32

''' <summary>
''' The maintenance panel (Uctl_compare) as frmKomp shows it at the start.
''' </summary>
Public Class WartungTests
    Inherits Testbasis

    ''' <summary>
    ''' fruit.mdb from the program folder is the reference database; copies of it are placed in the
    ''' back-end folder, and compacted results are compared with it byte by byte.
    ''' </summary>
    Private ReadOnly sFruit As String = sProgramm & "fruit.mdb"
    ''' <summary>
    ''' datAlt is a fixed old write time; a changed write time shows that a file was rewritten.
    ''' </summary>
    Private ReadOnly datAlt As New Date(2000, 1, 1)

    ''' <summary>
    ''' At start the main window shows the maintenance panel, so it is the first control in pMaster.
    ''' </summary>
    Private Function Wartungspanel() As Control
        Return Suchen(Of Panel)(Hauptfenster(), "pMaster").Controls(0)
    End Function

    ''' <summary>
    ''' Each grid row becomes "first cell|second cell", for example a database name, then "|", then
    ''' its folder.
    ''' </summary>
    Private Shared Function Zeilen(ctl As Control) As String()
        Return Suchen(Of DataGridView)(ctl, "DGView").Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value) & "|" & CStr(r.Cells(1).Value)).ToArray()
    End Function

    ''' <summary>
    ''' Puts a copy of fruit.mdb into the back-end folder, last written in 2000.
    ''' </summary>
    Private Sub Datenbank(sName As String)
        File.Copy(sFruit, sBackEnd & sName)
        ' The tests that wait for or compare a file's write time rely on it starting at datAlt.
        File.SetLastWriteTime(sBackEnd & sName, datAlt)
    End Sub

    <Fact>
    Sub AutoSuche_ListetDieBekanntenDatenbankenDesBackendOrdners()
        Datenbank("DatUmsatz_be.mdb")
        Datenbank("DatLog.accdb")
        ' Fremd.mdb is not a known name, so auto-search leaves it out while the two known names
        ' are listed.
        Datenbank("Fremd.mdb")
        Dim uc As Control = Wartungspanel()

        Klicken(uc, "btnAutoSearch")

        ' The expected folder is the directory of sBackEnd plus a backslash, the form the panel
        ' shows.
        Dim sOrdner As String = Path.GetDirectoryName(sBackEnd) & "\"
        Assert.Equal({"DatUmsatz_be.mdb|" & sOrdner, "DatLog.accdb|" & sOrdner}, Zeilen(uc))
        ' Finding databases enables the button that repairs all of them.
        Assert.True(Suchen(Of Button)(uc, "btnCompare").Enabled)
    End Sub

    <Fact>
    Sub AutoSuche_OhneRegistrywert_FragtNachDerBackendDatenbank()
        ' Without this value, auto-search asks for the back-end database through a file dialog,
        ' answered here with Datei.
        Registry.CurrentUser.OpenSubKey("Software\ZalveLio\Setting", True).DeleteValue("CashPro7_BackEnd-Datenbank")
        Datenbank("DatUmsatz_be.mdb")
        Dim uc As Control = Wartungspanel()

        Klicken(uc, "btnAutoSearch", Datei(sBackEnd & "DatUmsatz_be.mdb"))

        Assert.Equal({"DatUmsatz_be.mdb|" & Path.GetDirectoryName(sBackEnd) & "\"}, Zeilen(uc))
    End Sub

    <Fact>
    Sub ManuellHinzufuegen_NimmtDieGewaehlteDateiAuf()
        Datenbank("Kasse.mdb")
        Dim uc As Control = Wartungspanel()

        Klicken(uc, "btnFileDialog", Datei(sBackEnd & "Kasse.mdb"))

        ' A manually added file shows its full path in the second column, whereas auto-search
        ' shows only the folder.
        Assert.Equal({"Kasse.mdb|" & sBackEnd & "Kasse.mdb"}, Zeilen(uc))
        Assert.True(Suchen(Of Button)(uc, "btnRepair").Enabled)
    End Sub

    <Fact>
    Sub AlleReparieren_ErsetztJedeDatenbankDurchIhreKomprimierteKopie()
        Datenbank("DatUmsatz_be.mdb")
        Datenbank("DatUmsatz_Tresor.accdb")
        ' With the two lock files present, the final listing checks that only the two databases
        ' are left afterwards.
        File.WriteAllText(sBackEnd & "StartLocked.txt", "")
        File.WriteAllText(sBackEnd & "CompareLock.txt", "")
        Dim uc As Control = Wartungspanel()
        Klicken(uc, "btnAutoSearch")

        Klicken(uc, "btnCompare")

        Dim sMeldung As String = Suchen(Of TextBox)(uc, "txtMessage").Text
        For Each sName As String In {"DatUmsatz_be.mdb", "DatUmsatz_Tresor.accdb"}
            Assert.Contains("Datenbank - " & sName & " wurde repariert und komprimiert. Neue Dateigröße", sMeldung)
            ' Each database is replaced by its compacted copy: the content equals fruit.mdb, and
            ' the new write time shows that the file was replaced.
            Assert.Equal(File.ReadAllBytes(sFruit), File.ReadAllBytes(sBackEnd & sName))
            Assert.NotEqual(datAlt, File.GetLastWriteTime(sBackEnd & sName))
        Next
        Assert.Equal({"DatUmsatz_be.mdb", "DatUmsatz_Tresor.accdb"}, Directory.GetFiles(sBackEnd).Select(Function(s) Path.GetFileName(s)).OrderBy(Function(s) s))
    End Sub

    <Fact>
    Sub AlleReparieren_LaesstEineDateiOhneDatenbankStehenUndProtokolliertDenFehler()
        ' The file has a known name but no Access header, so compacting refuses it: the original
        ' stays, no komp_ copy is left, and the error goes to Fehlerprotokoll.log.
        File.WriteAllText(sBackEnd & "DatDaten_be.mdb", "keine Datenbank")
        Dim uc As Control = Wartungspanel()
        Klicken(uc, "btnAutoSearch")

        Klicken(uc, "btnCompare")

        Assert.Equal("keine Datenbank", File.ReadAllText(sBackEnd & "DatDaten_be.mdb"))
        Assert.False(File.Exists(sBackEnd & "komp_DatDaten_be.mdb"))
        Assert.DoesNotContain("DatDaten_be.mdb wurde repariert", Suchen(Of TextBox)(uc, "txtMessage").Text)
        Assert.Contains("DatDaten_be.mdb' ist keine Access-Datenbank.", File.ReadAllText(sProgramm & "Fehlerprotokoll.log"))
    End Sub

    <Fact>
    Sub MDBReparatur_GibtMsaccessDenVollenPfadDerDatei()
        ' MSAccessStartPath points at the program folder, so the repair starts msaccess.exe from
        ' there.
        Registry.SetValue(sSetting, "MSAccessStartPath", sProgramm)
        Datenbank("DatUmsatz_be.mdb")
        Dim uc As Control = Wartungspanel()
        Klicken(uc, "btnAutoSearch")

        Klicken(uc, "btnRepair")

        ' msaccess.exe runs on its own: it has compacted the file in place once the file is new.
        Dim swWarten As Stopwatch = Stopwatch.StartNew()
        ' Polls every 200 ms for up to 30 seconds; if the time runs out, the next assertion fails.
        Do While File.GetLastWriteTime(sBackEnd & "DatUmsatz_be.mdb") = datAlt AndAlso swWarten.Elapsed.TotalSeconds < 30
            Threading.Thread.Sleep(200)
        Loop
        Assert.NotEqual(datAlt, File.GetLastWriteTime(sBackEnd & "DatUmsatz_be.mdb"))
        Assert.Equal(File.ReadAllBytes(sFruit), File.ReadAllBytes(sBackEnd & "DatUmsatz_be.mdb"))
        Assert.Contains("Datenbankreparatur für die DB: DatUmsatz_be.mdb erfolgreich ausgeführt!", Suchen(Of TextBox)(uc, "txtMessage").Text)
    End Sub

    <Fact>
    Sub MDBReparatur_LehntEineAccdbAb()
        ' The repair path is set as in the test before, so only the .accdb extension can stop the
        ' repair.
        Registry.SetValue(sSetting, "MSAccessStartPath", sProgramm)
        Datenbank("DatLog.accdb")
        Dim uc As Control = Wartungspanel()
        Klicken(uc, "btnAutoSearch")

        Klicken(uc, "btnRepair", Meldung("OK"))

        Assert.Equal("Die manuelle Reparatur kann ausschließlich MDB-Datenbanken reparieren!", lstMeldungen.Single())
        ' The unchanged write time shows that the .accdb file was never touched.
        Assert.Equal(datAlt, File.GetLastWriteTime(sBackEnd & "DatLog.accdb"))
    End Sub

    <Fact>
    Sub ZipEntpacken_EntpacktDieSicherungInDenGewaehltenOrdner()
        ' The backup is protected with My.Settings.ZipPasswort's default.
        Using zsSicherung As New ZipOutputStream(File.Create(sBackEnd & "Sicherung.zip")) With {.Password = "ZIP_PASSWORD_PLACEHOLDER"}
            ' One entry sits at the root and one in a subfolder, to check that the archive's
            ' folders are kept; each entry's content is its own name, so the files can be told
            ' apart.
            For Each sName As String In {"DatUmsatz_be.mdb", "Archiv/DatDaten_be.mdb"}
                zsSicherung.PutNextEntry(New ZipEntry(sName))
                Dim bytInhalt As Byte() = Text.Encoding.UTF8.GetBytes(sName)
                zsSicherung.Write(bytInhalt, 0, bytInhalt.Length)
            Next
        End Using
        Directory.CreateDirectory(sBackEnd & "Ziel")
        ' A file already in the target must be overwritten by the unpacked one.
        File.WriteAllText(sBackEnd & "Ziel/DatUmsatz_be.mdb", "alt")

        ' Three dialogs are answered in order: the zip file, the target folder, then the result
        ' message.
        Klicken(Wartungspanel(), "btnUnzip", Datei(sBackEnd & "Sicherung.zip"), Ordner(sBackEnd & "Ziel"), Meldung("OK"))

        Assert.Equal("Es wurden 2 Dateien erfolgreich entpackt", lstMeldungen.Single())
        Assert.Equal("DatUmsatz_be.mdb", File.ReadAllText(sBackEnd & "Ziel/DatUmsatz_be.mdb"))
        Assert.Equal("Archiv/DatDaten_be.mdb", File.ReadAllText(sBackEnd & "Ziel/Archiv/DatDaten_be.mdb"))
    End Sub

    <Fact>
    Sub ZipEntpacken_BeschaedigteSicherung_MeldetUndSchreibtNichts()
        ' This text is not a readable archive, so the check reports it and nothing is unpacked.
        File.WriteAllText(sBackEnd & "Sicherung.zip", "PK kaputt")
        Directory.CreateDirectory(sBackEnd & "Ziel")

        Klicken(Wartungspanel(), "btnUnzip", Datei(sBackEnd & "Sicherung.zip"), Ordner(sBackEnd & "Ziel"), Meldung("OK"))

        Assert.Contains("Das ZipFile ist entweder beschädigt oder enthält keine Daten", lstMeldungen.Single())
        ' The target folder must stay completely empty, with no files and no subfolders.
        Assert.Empty(Directory.GetFileSystemEntries(sBackEnd & "Ziel"))
    End Sub
End Class
