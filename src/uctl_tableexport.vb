Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' User control that exports every table of the safe database (DatUmsatz_Tresor.accdb) into one
''' CSV file per table.
''' </summary>
Public Class uctl_tableexport

    ''' <summary>
    ''' Name der Datenbank im Backend-Verzeichnis
    ''' </summary>
    Protected Overridable ReadOnly Property DatenbankName As String
        Get
            Return "DatUmsatz_Tresor.accdb"
        End Get
    End Property

    ''' <summary>
    ''' Datenbank aus dem Backend-Verzeichnis vorbelegen (wie die Auto-Suche)
    ''' </summary>
    Private Sub Uctl_tableexport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim sPath As String = "HKEY_CURRENT_USER\Software\ZalveLio\Setting"
            Dim sBackEnd As String = Registry.GetValue(sPath, "CashPro7_BackEnd-Datenbank", "Nothing")
            ' A missing key, a missing value and an empty value leave the field empty.
            If sBackEnd <> "" AndAlso sBackEnd <> "Nothing" Then
                txtDatenbank.Text = Path.GetDirectoryName(sBackEnd) & "\" & DatenbankName
            End If
        Catch ex As Exception
            Call Fehlerbehandlung(Now, ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Datenbank manuell auswählen
    ''' </summary>
    Private Sub BtnFileDialog_Click(sender As Object, e As EventArgs) Handles btnFileDialog.Click
        Dim ofdDatenbank As New OpenFileDialog() With {
            .Title = "Access-Datenbank auswählen",
            .InitialDirectory = modAllgemein.GetPath(),
            .Filter = "Access-Datenbanken (*.mdb;*.accdb)|*.mdb;*.accdb",
            .RestoreDirectory = True
        }
        Try
            If ofdDatenbank.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtDatenbank.Text = ofdDatenbank.FileName
            End If
        Catch ex As Exception
            Call Fehlerbehandlung(Now, ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Writes every table except the MSys... system tables as "Tabelle.csv" into a chosen folder.
    ''' </summary>
    Private Sub BtnTabellenExport_Click(sender As Object, e As EventArgs) Handles btnTabellenExport.Click
        Dim iAnzahl As Integer = 0

        Try
            If Not File.Exists(txtDatenbank.Text) Then
                MessageBox.Show("Die Datenbank " & txtDatenbank.Text & " wurde nicht gefunden!", "Tabellen exportieren", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            '--- Zielverzeichnis
            Dim fbdExport As New FolderBrowserDialog()
            fbdExport.Description = "Pfadangabe zum Exportverzeichnis"
            If fbdExport.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            Dim sZiel As String = fbdExport.SelectedPath
            If Microsoft.VisualBasic.Right(sZiel, 1) <> "\" Then sZiel += "\"

            Cursor = Cursors.WaitCursor

            Dim objDB As Object = CreateObject("DAO.DBEngine.120").OpenDatabase(txtDatenbank.Text)
            For Each objTabelle As Object In objDB.TableDefs
                If Not objTabelle.Name.StartsWith("MSys") Then
                    TabelleExportieren(objDB, objTabelle.Name, sZiel)
                    iAnzahl += 1
                End If
            Next
            objDB.Close()

            Cursor = Cursors.Default
            MessageBox.Show("Es wurden " & iAnzahl & " Tabellen exportiert", "Tabellen exportieren", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            Cursor = Cursors.Default
            Call Fehlerbehandlung(Now, ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one table: a header row of the field names, then one row per record. Characters
    ''' that a file name cannot hold become "_", e.g. "Muffin/Bread" gives "Muffin_Bread.csv".
    ''' </summary>
    Private Sub TabelleExportieren(objDB As Object, sTabelle As String, sZiel As String)
        Dim sDatei As String = sTabelle
        For Each c As Char In "\/:*?""<>|"
            sDatei = sDatei.Replace(c, "_"c)
        Next

        Dim objRs As Object = objDB.OpenRecordset(sTabelle)
        Using swDatei As New StreamWriter(sZiel & sDatei & ".csv", False, System.Text.Encoding.UTF8)
            swDatei.WriteLine(CsvZeile(objRs.Fields, True))
            Do While Not objRs.EOF
                swDatei.WriteLine(CsvZeile(objRs.Fields, False))
                objRs.MoveNext()
            Loop
        End Using
        objRs.Close()
    End Sub

    ''' <summary>
    ''' Joins the field names or values with ";". A value holding ";", a quote or a line break is
    ''' quoted, with inner quotes doubled.
    ''' </summary>
    Private Function CsvZeile(objFelder As Object, bKopfzeile As Boolean) As String
        Dim lstWerte As New List(Of String)
        For Each objFeld As Object In objFelder
            Dim sWert As String = Convert.ToString(If(bKopfzeile, objFeld.Name, objFeld.Value))
            If sWert.IndexOfAny({";"c, """"c, vbCr(0), vbLf(0)}) >= 0 Then
                sWert = """" & sWert.Replace("""", """""") & """"
            End If
            lstWerte.Add(sWert)
        Next
        Return String.Join(";", lstWerte)
    End Function

End Class
