''' <summary>
''' A form that shows one of three user controls inside the panel pMaster and swaps it on each
''' button click. Every swap disposes the old control before adding the new one. At load the form
''' shows the version number and a Uctl_compare. It also checks the registry for the DAO 120 engine
''' and offers a download if it is missing. Each handler catches its exceptions and passes them to
''' Fehlerbehandlung, which appends them to the error log instead of showing them.
''' </summary>
Public Class frmKomp


    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        ' The rectangle takes pMaster's Left/Top in form coordinates and its client size, so the
        ' vertical gradient (white at top, light gray at bottom) fills the form area behind the
        ' panel.
        Dim rect As New Rectangle(
              pMaster.Left,
              pMaster.Top,
              pMaster.ClientRectangle.Width,
              pMaster.ClientRectangle.Height)

        Using brush As New Drawing2D.LinearGradientBrush(rect, Color.White, Color.LightGray, Drawing2D.LinearGradientMode.Vertical)

            e.Graphics.FillRectangle(brush, rect)
        End Using
    End Sub


    ''' <summary>
    ''' On load, the panel starts with the same Uctl_compare view that btnWartung shows.
    ''' </summary>
    Private Sub FrmKomp_WartungAnzeigen(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' ToList copies the collection first, because disposing a control removes it from
            ' pMaster.Controls, and enumerating the live collection would change it mid-loop.
            For Each ctlAlt As Control In pMaster.Controls.Cast(Of Control).ToList()
                ctlAlt.Dispose()
            Next
            pMaster.Controls.Clear()
            Dim UserControl As Uctl_compare = New Uctl_compare
            pMaster.Controls.Add(UserControl)
            pMaster.Visible = True
        Catch ex As Exception
            ' The failure is only written to the log file, so the user sees no message and the
            ' panel may stay empty.
            Fehlerbehandlung(Now(), ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub


    Private Sub BtnWartung_Click(sender As Object, e As EventArgs) Handles btnWartung.Click
        Try
            For Each ctlAlt As Control In pMaster.Controls.Cast(Of Control).ToList()
                ctlAlt.Dispose()
            Next
            pMaster.Controls.Clear()
            Dim UserControl As Uctl_compare = New Uctl_compare
            pMaster.Controls.Add(UserControl)
            pMaster.Visible = True
        Catch ex As Exception
            Fehlerbehandlung(Now(), ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub

    Private Sub BtnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Try
            For Each ctlAlt As Control In pMaster.Controls.Cast(Of Control).ToList()
                ctlAlt.Dispose()
            Next
            pMaster.Controls.Clear()
            Dim UserControl As uctl_tableexport = New uctl_tableexport
            pMaster.Controls.Add(UserControl)
            pMaster.Visible = True
        Catch ex As Exception
            Fehlerbehandlung(Now(), ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub

    Private Sub BtnExportPruef_Click(sender As Object, e As EventArgs) Handles btnExportPruef.Click
        Try
            For Each ctlAlt As Control In pMaster.Controls.Cast(Of Control).ToList()
                ctlAlt.Dispose()
            Next
            pMaster.Controls.Clear()
            Dim UserControl As Uctl_exportpruef = New Uctl_exportpruef
            pMaster.Controls.Add(UserControl)
            pMaster.Visible = True
        Catch ex As Exception
            Fehlerbehandlung(Now(), ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub

    Private Sub FrmKomp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.lblInfo.Text = "Version (" & My.Application.Info.Version.ToString & ")"
            ' Auf Vorhandensein von Access DBEngine120 prüfen

            If FDBEngine120Install_Check() = False Then
                ' Only a Yes answer opens the download page in the browser and ends the
                ' application; No leaves the form running without the engine.
                If MessageBox.Show("Die Access DBEngine120 ist nicht installiert. Dieses Paket wird benötigt, um die entsprechende Datenbankwartung durchführen zu können. " & vbNewLine & "Möchten Sie die Datei jetzt laden und installieren?", "Cashpro-Systemprüfung", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Process.Start("https://www.microsoft.com/de-de/download/confirmation.aspx?id=13255")
                    System.Windows.Forms.Application.Exit()
                End If
            End If
        Catch ex As Exception
            Fehlerbehandlung(Now(), ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub


#Region "DB-Engine Check"

    Private Function FDBEngine120Install_Check() As Boolean

        Dim blnVorhanden As Boolean = False
        Dim sVal As String = Nothing

        Try

            ' GetValue returns the default "Nothing" when the key exists without a default value,
            ' and returns Nothing when the key is absent; CStr keeps that as Nothing.
            sVal = CStr(Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Classes\DAO.DBEngine.120", "", "Nothing"))

            ' Both the "Nothing" default and an empty or null result count as absent, since Len of
            ' Nothing is 0; any other text, such as a class name, sets True.
            If Not (sVal = "Nothing" Or Len(sVal) = 0) Then
                'Ist vorhanden
                blnVorhanden = True
            End If

        Catch ex As Exception
            ' On a registry exception the result stays False, so the caller offers the download as
            ' if the engine were missing.
            Fehlerbehandlung(Now(), ex.Message & vbNewLine & ex.StackTrace)
        End Try
        Return blnVorhanden
    End Function
#End Region

    Private Sub BtnOnlineSupport_Click(sender As Object, e As EventArgs) Handles BtnOnlineSupport.Click
        Try
            Dim FileName As String = GetPath() & "FastClient.exe"
            ' If the file is not in the program folder, the click does nothing and shows no
            ' message.
            If System.IO.File.Exists(FileName) Then
                Dim p As New Process
                p.StartInfo.FileName = FileName
                p.StartInfo.WindowStyle = ProcessWindowStyle.Maximized
                p.Start()
                ' The started process gets one second before this form closes and the application
                ' exits.
                Threading.Thread.Sleep(1000)
                Me.Close()
                Application.Exit()
            End If
        Catch ex As Exception
            Fehlerbehandlung(Now(), ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub
End Class
