' Builds a maintenance panel that lists Access database files in the grid DGView and then compacts
' them, repairs one of them through msaccess.exe, or restores files from a ZIP backup. Rows come
' either from an automatic search for known file names in the application folder and the back-end
' folder, or from files picked by hand. Both ways of adding rows then call CompareEnabled, which
' turns on the action buttons once the grid holds rows. The second grid column holds either a
' folder or a full file path, and the compact and repair handlers both turn it into a folder
' ending in a backslash. Each handler passes exceptions to Fehlerbehandlung with the time, message
' and stack trace.
Imports System.IO
Imports Microsoft.Win32

Public Class Uctl_compare
    ''' <summary>
    ''' Datei-Pfade werden automatisch der Auflistung hinzugerfügt
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub BtnAutoSearch_Click(sender As Object, e As EventArgs) Handles btnAutoSearch.Click
        Dim sPath As String
        ' Starts as Nothing and gets a trailing backslash further down, so the file names can be
        ' appended to it directly.
        Dim sBackEndPath As String = Nothing

        Try
            ' Cursor.Current only lasts until the form processes messages again, which is enough
            ' for this synchronous search.
            Windows.Forms.Cursor.Current = Cursors.WaitCursor

            ' Clearing the grid first means repeated clicks replace the list instead of adding
            ' duplicate rows.
            DGView.Rows.Clear()

            '--- CashPro-Backend-Datenbank suchen (auf dem Lokalen Rechner)
            sPath = "HKEY_CURRENT_USER\Software\ZalveLio\Setting"
            ' The back-end location is read from the registry value; an empty value, or the
            ' "Nothing" default returned when the value name is missing, falls through to the file
            ' dialog instead.
            If Registry.GetValue(sPath, "CashPro7_BackEnd-Datenbank", "Nothing") <> "" AndAlso Registry.GetValue(sPath, "CashPro7_BackEnd-Datenbank", "Nothing") <> "Nothing" Then
                ' Only the folder of the stored database path is kept, because the back-end files
                ' below are looked up by fixed names in that folder.
                sBackEndPath = System.IO.Path.GetDirectoryName(Registry.GetValue(sPath, "CashPro7_BackEnd-Datenbank", "Nothing"))
            Else
                Dim ofdInitDatabasePath As New OpenFileDialog()

                ofdInitDatabasePath.Title = "Access-Backend-Datenbank auswählen"
                ofdInitDatabasePath.InitialDirectory = modAllgemein.GetPath()
                ofdInitDatabasePath.Filter = "CashPro Backend-Datenbank (*.mdb)|*.mdb"
                ofdInitDatabasePath.FilterIndex = 1
                ofdInitDatabasePath.RestoreDirectory = True

                If (ofdInitDatabasePath.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                    sBackEndPath = System.IO.Path.GetDirectoryName(ofdInitDatabasePath.FileName)
                Else
                    ' Cancelling leaves the grid empty and the action buttons unchanged.
                    Exit Sub
                End If
            End If

            ' For example, "D:\Data" becomes "D:\Data\", so "D:\Data\DatUmsatz_be.mdb" can be
            ' built by plain concatenation.
            If Microsoft.VisualBasic.Right(sBackEndPath, 1) <> "\" Then
                sBackEndPath += "\"
            End If

            '--- Datenbanken hinzufügen (FE-Datenbanken und LOG)
            If File.Exists(GetPath() & "cashpro7.accdb") Then
                ' Auto-search rows store the folder, not the full file path, in the second column.
                DGView.Rows.Add("cashpro7.accdb", GetPath())
                DGView.Refresh()
            End If
            If File.Exists(GetPath() & "DatTemp_be.mdb") Then
                DGView.Rows.Add("DatTemp_be.mdb", GetPath())
                DGView.Refresh()
            End If

            ' Each back-end file gets a row only if it exists, so the grid can end up with
            ' anywhere from zero to seven rows.
            If File.Exists(sBackEndPath & "DatUmsatz_be.mdb") Then
                DGView.Rows.Add("DatUmsatz_be.mdb", sBackEndPath)
            End If
            If File.Exists(sBackEndPath & "DatDaten_be.mdb") Then
                DGView.Rows.Add("DatDaten_be.mdb", sBackEndPath)
            End If
            If File.Exists(sBackEndPath & "DatInventur_be.mdb") Then
                DGView.Rows.Add("DatInventur_be.mdb", sBackEndPath)
            End If
            If File.Exists(sBackEndPath & "DatLog.accdb") Then
                DGView.Rows.Add("DatLog.accdb", sBackEndPath)
            End If
            If File.Exists(sBackEndPath & "DatUmsatz_Tresor.accdb") Then
                DGView.Rows.Add("DatUmsatz_Tresor.accdb", sBackEndPath)
            End If

            ' CompareEnabled is called even when no file was found; with an empty grid it changes
            ' nothing.
            CompareEnabled()

        Catch ex As Exception
            Call Fehlerbehandlung(Now, ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Datei-Pfad manuell hinzufügen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub BtnFileDialog_Click(sender As Object, e As EventArgs) Handles btnFileDialog.Click

        '--- Backend Datenbank auswählen
        Dim ofdInitDatabasePath As New OpenFileDialog()
        ofdInitDatabasePath.Title = "Access-Datenbank auswählen"
        ofdInitDatabasePath.InitialDirectory = modAllgemein.GetPath()
        ofdInitDatabasePath.Filter = "Access-Datenbanken (*.mdb)|*.mdb|Access-Datenbanken 2007-2016 (*.accdb)|*.accdb"
        ofdInitDatabasePath.FilterIndex = 1
        ofdInitDatabasePath.RestoreDirectory = True
        Try
            If (ofdInitDatabasePath.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                ' Unlike the auto search, this stores the full file path in the second column;
                ' BtnCompare_Click and BtnRepair_Click handle both forms.
                DGView.Rows.Add(Path.GetFileName(ofdInitDatabasePath.FileName), ofdInitDatabasePath.FileName)
            Else
                Exit Sub
            End If

            CompareEnabled()
        Catch ex As Exception
            Call Fehlerbehandlung(Now, ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Compare-Button aktivieren
    ''' </summary>
    Private Sub CompareEnabled()
        Try
            ' Controls are only ever switched on here, never off, so an empty grid leaves them in
            ' whatever state they already had.
            If DGView.Rows.Count > 0 Then
                btnCompare.Enabled = True
                btnRepair.Enabled = True
                txtMessage.Enabled = True
                btnUnzip.Enabled = True
            End If

        Catch ex As Exception
            Call Fehlerbehandlung(Now, ex.Message & vbNewLine & ex.StackTrace)
        End Try

    End Sub

    Private Sub BtnCompare_Click(sender As Object, e As EventArgs) Handles btnCompare.Click
        Dim sDateiName As String
        Dim sDateiPfad As String = Nothing
        Dim sNewDateigröße As String

        Try
            '--- Message zurücksetzen
            txtMessage.Text = "Wartungsfunktion gestartet..."
            txtMessage.Refresh()

            If DGView.Rows.Count = 0 Then
                Exit Sub
            End If

            Windows.Forms.Cursor.Current = Cursors.WaitCursor

            For Each objRowDGView As DataGridViewRow In DGView.Rows

                '--- Werte holen
                sDateiName = Convert.ToString(objRowDGView.Cells("DateiName").Value)
                ' For a full file path such as "C:\Data\a.mdb" this gives "C:\Data". For a folder
                ' with a trailing backslash such as "C:\Data\" it also gives "C:\Data", because
                ' GetDirectoryName strips only the last segment.
                sDateiPfad = System.IO.Path.GetDirectoryName(Convert.ToString(objRowDGView.Cells("DateiPfad").Value))

                ' GetDirectoryName returns Nothing for a root such as "C:\", and in VB Nothing
                ' equals "", so the raw cell value is used instead.
                If sDateiPfad = "" Then
                    sDateiPfad = Convert.ToString(objRowDGView.Cells("DateiPfad").Value)
                End If

                If Microsoft.VisualBasic.Right(sDateiPfad, 1) <> "\" Then
                    sDateiPfad += "\"
                End If

                '--- Datei-Reparatur
                If Microsoft.VisualBasic.Right(sDateiName, 4) = ".mdb" AndAlso File.Exists(sDateiPfad & sDateiName) Then
                    ' A leftover compacted copy from an earlier run is removed first so the
                    ' compaction can write to the same target name.
                    If File.Exists(sDateiPfad & "komp_" & sDateiName) Then My.Computer.FileSystem.DeleteFile(sDateiPfad & "komp_" & sDateiName)
                    ' The compacted copy is written beside the original as "komp_" plus the name.
                    ' The original is deleted only after compaction reports success, so a failed
                    ' run leaves it untouched.
                    If CompactDatabase(sDateiPfad & sDateiName, sDateiPfad & "komp_" & sDateiName) = True Then

                        '--- Dateigröße
                        sNewDateigröße = Dateigroeße(sDateiPfad & sDateiName)
                        txtMessage.Text += vbNewLine & "Datenbank - " & sDateiName & " wird repariert und komprimiert... Dateigröße " & sNewDateigröße
                        txtMessage.Refresh()

                        My.Computer.FileSystem.DeleteFile(sDateiPfad & sDateiName)
                        ' RenameFile takes only the new name, not a path; the copy keeps its
                        ' folder and takes over the original's name.
                        My.Computer.FileSystem.RenameFile(sDateiPfad & "komp_" & sDateiName, sDateiName)

                        '--- Neue Dateigröße
                        sNewDateigröße = Dateigroeße(sDateiPfad & sDateiName)
                        txtMessage.Text += vbNewLine & "Datenbank - " & sDateiName & " wurde repariert und komprimiert. Neue Dateigröße " & sNewDateigröße
                        txtMessage.Refresh()
                    End If

                End If

                '--- Datei-Reparatur
                If Microsoft.VisualBasic.Right(sDateiName, 6) = ".accdb" Then


                    Dim bytCheckCashPro7 As Byte                 'Prüfung, ob cashpro7.accdb geprüft wird
                    ' The flag is 0 only for cashpro7.accdb and 1 for every other .accdb, and it
                    ' is passed on to CompactDatabase_AccDB.
                    If sDateiName = "cashpro7.accdb" Then
                        bytCheckCashPro7 = 0
                    Else
                        bytCheckCashPro7 = 1
                    End If

                    If File.Exists(sDateiPfad & sDateiName) Then

                        If File.Exists(sDateiPfad & "komp_" & sDateiName) Then My.Computer.FileSystem.DeleteFile(sDateiPfad & "komp_" & sDateiName)

                        ' If AccDBKomprimierung returns False, a message box appears once for
                        ' every existing .accdb row, and the loop then moves on to the next row.
                        If AccDBKomprimierung() = True Then

                            Dim bytFehlerNr As Byte = 0

                            '--- Komprimierung
                            If CompactDatabase_AccDB(sDateiPfad & sDateiName, sDateiPfad & "komp_" & sDateiName, bytCheckCashPro7, bytFehlerNr) = True Then

                                '--- Dateigröße
                                sNewDateigröße = Dateigroeße(sDateiPfad & sDateiName)
                                txtMessage.Text += vbNewLine & "Datenbank - " & sDateiName & " wird repariert und komprimiert... Dateigröße " & sNewDateigröße
                                txtMessage.Refresh()

                                My.Computer.FileSystem.DeleteFile(sDateiPfad & sDateiName)
                                My.Computer.FileSystem.RenameFile(sDateiPfad & "komp_" & sDateiName, sDateiName)

                                '--- Neue Dateigröße
                                sNewDateigröße = Dateigroeße(sDateiPfad & sDateiName)
                                txtMessage.Text += vbNewLine & "Datenbank - " & sDateiName & " wurde repariert und komprimiert. Neue Dateigröße " & sNewDateigröße
                                txtMessage.Refresh()
                            Else
                                txtMessage.Text += vbNewLine & "Fehlerhafte Assembly - AccDB-Datenbanken können nicht gewartet werden!"
                                txtMessage.Refresh()
                            End If
                        Else
                            MessageBox.Show("AccDB-Datenbanken können aufgrund einer fehlenden Assembly nicht komprimiert werden!", "Unvollständige Wartung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    End If

                End If
            Next

            ' This line is written after the loop whatever happened to the individual rows.
            txtMessage.Text += vbNewLine & "Access- mdb.Datenbanken wurden erfolgreich repariert und komprimiert!"
            txtMessage.Refresh()

            ' sDateiPfad still holds the folder of the last row in the grid, so the lock files are
            ' deleted only from that folder.
            Call LockfilesDelete(sDateiPfad)

            '--- Message immer nach unten verschieben
            txtMessage.SelectionStart = Len(txtMessage.Text)
            txtMessage.ScrollToCaret()

        Catch ex As Exception
            Call Fehlerbehandlung(Now, ex.Message & vbNewLine & ex.StackTrace)
        End Try

    End Sub

    Private Function Dateigroeße(sDatei As String) As String
        ' "0" is returned if the file cannot be read, for example when it does not exist.
        Dim sDateigröße As String = "0"
        Try
            Dim fInfo As New System.IO.FileInfo(sDatei)
            Dim iFileSize As Long = fInfo.Length

            ' For example, 3,145,728 bytes is over 1,048,576 and gives 3.00 MB, while 512,000
            ' bytes gives 500.00 KB. Exactly 1,048,576 bytes is not greater, so it shows as
            ' 1,024.00 KB. The separators follow the current culture.
            If iFileSize > 1024 * 1024 Then
                sDateigröße = (iFileSize / 1024 / 1024).ToString("##,##0.00 MB")
            Else
                sDateigröße = (iFileSize / 1024).ToString("##,##0.00 KB")
            End If

        Catch ex As Exception
            Call Fehlerbehandlung(Now, ex.Message & vbNewLine & ex.StackTrace)
        End Try

        Return sDateigröße
    End Function

    Private Sub BtnRepair_Click(sender As Object, e As EventArgs) Handles btnRepair.Click
        Dim sDateiName As String
        Dim sDateiPfad As String

        Try
            If DGView.Rows.Count = 0 Then
                Exit Sub
            End If

            '--- MS-Access Pfad aus der Registry holen
            Dim sPath As String = "HKEY_CURRENT_USER\Software\ZalveLio\Setting"
            ' The stored value is used as a folder prefix that "msaccess.exe" is appended to
            ' directly, so it must end with a path separator.
            If Registry.GetValue(sPath, "MSAccessStartPath", "Nothing") <> "Nothing" Then
                sPath = CStr(Registry.GetValue(sPath, "MSAccessStartPath", "Nothing"))

                If Not File.Exists(sPath & "msaccess.exe") Then
                    txtMessage.Text = "Keine Access-Version gefunden, um die Reparaturfunktion auszuführen!"
                    txtMessage.Refresh()

                    MessageBox.Show("CashPro konnte keine Microsoft Runtime auf dem Rechner zuordnen. Bitte installieren Sie die Microsoft Runtime manuell direkt von unserer Homepage", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Exit Sub
                End If
            Else
                ' With an empty prefix, the Shell call below depends on the system finding
                ' msaccess.exe by name alone.
                sPath = ""
            End If

            '--- Werte holen
            sDateiName = Convert.ToString(DGView.Rows(DGView.CurrentRow.Index).Cells("DateiName").Value)
            ' As in BtnCompare_Click: the cell holds the folder (auto search) or the file (added
            ' manually); both give the file's full path.
            sDateiPfad = System.IO.Path.GetDirectoryName(Convert.ToString(DGView.Rows(DGView.CurrentRow.Index).Cells("DateiPfad").Value))
            If sDateiPfad = "" Then sDateiPfad = Convert.ToString(DGView.Rows(DGView.CurrentRow.Index).Cells("DateiPfad").Value)
            If Microsoft.VisualBasic.Right(sDateiPfad, 1) <> "\" Then sDateiPfad += "\"
            sDateiPfad += sDateiName

            ' The file-type check comes after the path is built; .accdb rows are rejected here and
            ' are only compacted through BtnCompare_Click.
            If Microsoft.VisualBasic.Right(sDateiName, 4) <> ".mdb" Then
                MessageBox.Show("Die manuelle Reparatur kann ausschließlich MDB-Datenbanken reparieren!", "Reparatur-Funktion", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If

            '--- Message zurücksetzen
            txtMessage.Text = "Datenbankreparatur gestartet..." & vbNewLine
            txtMessage.Refresh()

            '--- Datei-Reparatur
            txtMessage.Text += "Datenbankreparatur für die DB: " & sDateiName & " gestartet..." & vbNewLine
            txtMessage.Refresh()

            ' Quotes are stripped from the path and the whole path is wrapped in quotes, so spaces
            ' in folder names still form a single argument to /compact. Shell returns as soon as
            ' the process starts.
            Shell("""" & sPath & "msaccess.exe" & """ """ & sDateiPfad.Replace("""", "") & """ /compact", AppWinStyle.MinimizedFocus)

            ' Because Shell does not wait, this message appears while Access may still be running.
            txtMessage.Text += "Datenbankreparatur für die DB: " & sDateiName & " erfolgreich ausgeführt!" & vbNewLine
            txtMessage.Refresh()

        Catch ex As Exception
            Call Fehlerbehandlung(Now, ex.Message & vbNewLine & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' FileDelete is called for four fixed file names in the given folder; sDateiPfad must already
    ''' end with a backslash.
    ''' </summary>
    Private Sub LockfilesDelete(ByVal sDateiPfad As String)
        Try
            FileDelete(sDateiPfad & "StartLocked.txt")
            FileDelete(sDateiPfad & "BackupLock.txt")
            FileDelete(sDateiPfad & "CompareLock.txt")
            FileDelete(sDateiPfad & "DBBackendError.txt")

        Catch ex As Exception
            Call Fehlerbehandlung(Now, ex.Message & vbNewLine & ex.StackTrace)
        End Try

    End Sub

    Private Sub BtnUnzip_Click(sender As Object, e As EventArgs) Handles btnUnzip.Click
        '--- Datenbanken entpacken und die aktuellen Überschreiben
        Dim strQuelle As String = Nothing
        Dim strZielverzeichnis As String = Nothing
        ' Holds the count returned by the unzip call; a dialog is shown only when the count is
        ' above zero.
        Dim lngEntpackt As Long = 0

        Try
            '--- Quelldatei (z.B. C:\Sicherung.zip)
            Dim ofdInitDatabasePath As New OpenFileDialog() With {
                .Title = "Datensicherung (ZIP-Datei) auswählen",
                .InitialDirectory = modAllgemein.GetPath(),
                .Filter = "CashPro Datensicherung (*.zip)|*.zip",
                .FilterIndex = 1,
                .RestoreDirectory = True
            }
            If (ofdInitDatabasePath.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                strQuelle = ofdInitDatabasePath.FileName
            Else
                Exit Sub
            End If

            '--- Zielverzeichnis (z.B. C:\Zieltray)
            Dim fbdInitDatabasePath As New FolderBrowserDialog()
            ' An empty SelectedPath lets the dialog open at its default location.
            fbdInitDatabasePath.SelectedPath = ""
            fbdInitDatabasePath.Description = "Pfadangabe zum Exportverzeichnis"
            If (fbdInitDatabasePath.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                strZielverzeichnis = fbdInitDatabasePath.SelectedPath
            Else
                Exit Sub
            End If

            ' The target folder gets a trailing backslash before it is handed to the unzip call.
            If Microsoft.VisualBasic.Right(strZielverzeichnis, 1) <> "\" Then strZielverzeichnis += "\"
            Cursor = Cursors.WaitCursor
            ' DoEvents lets the wait cursor show before the blocking ZIP calls run.
            Windows.Forms.Application.DoEvents()

            '--- Kleine Initialisierung (es muss vor jeder Funktion einmal aufgerufen werden)
            Dim zipISP As String = "YOUR-SEVZIP-LICENSE-KEY"
            Call sevZIP_Init(zipISP)

            '--- ZipFile prüfen (Beschädigungen, leere Ordner etc.)
            Dim lzipReturn As Integer = sevZIP_CheckZipFile(strQuelle, My.Settings.ZipPasswort)
            If lzipReturn <> 0 Then
                Cursor = Cursors.Default
                MessageBox.Show("Achtung!" & vbNewLine & "Das ZipFile ist entweder beschädigt oder enthält keine Daten", "Datensicherung entpacken", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            '--- entpacken
            lngEntpackt = sevZIP_UnzipEx(strQuelle, strZielverzeichnis, "*.*", 1, My.Settings.ZipPasswort, 2, 0)

            Cursor = Cursors.Default

            '--- Hinweis auf ein erfolgreiches entpacken
            If lngEntpackt > 0 Then
                MessageBox.Show("Es wurden " & lngEntpackt & " Dateien erfolgreich entpackt", "ZIP-Datei entpacken", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            ' The cursor is reset in the error path as well, so a failed extraction does not leave
            ' the wait cursor showing.
            Cursor = Cursors.Default
            Call Fehlerbehandlung(Now, ex.Message & vbNewLine & ex.StackTrace)
        End Try

    End Sub

    Private Sub TxtMessage_TextChanged(sender As Object, e As EventArgs) Handles txtMessage.TextChanged

    End Sub
End Class
