Imports System.IO

''' <summary>
''' Export Tresordatenbank and Export Betriebsprüfung, as frmKomp shows them.
''' </summary>
Public Class ExportTests
    Inherits Testbasis

    ''' <summary>
    ''' sZiel is a folder inside the per-test back-end folder, so Dispose removes every exported
    ''' file together with that folder.
    ''' </summary>
    Private ReadOnly sZiel As String = sBackEnd & "Export"

    ''' <summary>
    ''' Opens the main window, clicks the given button and returns the one control that pMaster then
    ''' holds; Single fails if the click leaves the panel empty or holding more than one control.
    ''' </summary>
    Private Function Exportpanel(sKnopf As String) As Control
        Dim frm As frmKomp = Hauptfenster()
        Klicken(frm, sKnopf)
        Return Suchen(Of Panel)(frm, "pMaster").Controls.Cast(Of Control).Single()
    End Function

    <Fact>
    Sub ExportTresordatenbank_SchreibtJedeTabelleAlsCsv()
        ' The export panel's Load takes the folder of the registered back-end path and appends
        ' DatUmsatz_Tresor.accdb, so copying fruit.mdb under that name gives it a database without
        ' any file dialog.
        File.Copy(sProgramm & "fruit.mdb", sBackEnd & "DatUmsatz_Tresor.accdb")
        Directory.CreateDirectory(sZiel)
        Dim uc As Control = Exportpanel("btnExport")

        ' Answers are used in order: first the folder dialog, then the message box with the count.
        Klicken(uc, "btnTabellenExport", Ordner(sZiel), Meldung("OK"))

        Assert.Equal("Es wurden 5 Tabellen exportiert", lstMeldungen.Single())
        ' The ordinal sort puts "Fruit Salad.csv" before "Fruit.csv" because a space sorts before
        ' a dot.
        Assert.Equal({"Dried.csv", "Fruit Salad.csv", "Fruit.csv", "Muffin_Bread.csv", "Veggie Salad.csv"}, Directory.GetFiles(sZiel).Select(Function(s) Path.GetFileName(s)).OrderBy(Function(s) s, StringComparer.Ordinal))
        Dim sZeilen As String() = File.ReadAllLines(Path.Combine(sZiel, "Fruit.csv"))
        Assert.Equal("Fruit;Fiber;Fat;Protien;Sugar;Vit A;Vit C;Vit B1;Vit B2;Vit B6;Vit E", sZeilen(0))
        Assert.Equal("Apple;2;0;0;12;2;15;0;0;0;0", sZeilen(1))
        ' 38 lines are the header row plus 37 record lines.
        Assert.Equal(38, sZeilen.Length)
        ' "Pepper, Red Bell" stays unquoted because only a semicolon, a quote or a line break
        ' makes CsvZeile quote a value.
        Assert.Equal({"fruit", "Avocado", "Carrots", "Pepper, Red Bell", "Tomato"}, File.ReadAllLines(Path.Combine(sZiel, "Veggie Salad.csv")))
    End Sub

    <Fact>
    Sub ExportBetriebspruefung_FehlendeDatenbank_MeldetUndAnschliessendGewaehlteExportiert()
        Directory.CreateDirectory(sZiel)
        Dim uc As Control = Exportpanel("btnExportPruef")
        ' The field is prefilled from the registry value's folder, but this test never creates
        ' that file.
        Assert.Equal(Path.GetDirectoryName(sBackEnd) & "\DatUmsatz_be.mdb", Suchen(Of TextBox)(uc, "txtDatenbank").Text)

        ' Only one answer is queued because the missing file ends the click before the folder
        ' dialog opens; Klicken's empty-queue check would fail otherwise.
        Klicken(uc, "btnTabellenExport", Meldung("OK"))

        Assert.Contains("wurde nicht gefunden!", lstMeldungen.Single())
        Assert.Empty(Directory.GetFiles(sZiel))

        ' The file chosen in the dialog replaces the prefilled path.
        Klicken(uc, "btnFileDialog", Datei(sProgramm & "fruit.mdb"))
        Klicken(uc, "btnTabellenExport", Ordner(sZiel), Meldung("OK"))

        ' Last, because lstMeldungen still holds the earlier not-found message.
        Assert.Equal("Es wurden 5 Tabellen exportiert", lstMeldungen.Last())
        Assert.Equal(5, Directory.GetFiles(sZiel).Length)
    End Sub
End Class
