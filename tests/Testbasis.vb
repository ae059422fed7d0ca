Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32

''' <summary>
''' Base of every test: a fresh back-end folder registered where Auto-Suche reads it, the engine's
''' ProgID key, the main form as My.Application opens it, and answers for the dialogs a click opens.
''' </summary>
Public MustInherit Class Testbasis
    Implements IDisposable

    Protected Const sSetting As String = "HKEY_CURRENT_USER\Software\ZalveLio\Setting"
    Protected Const sEngineKey As String = "HKEY_LOCAL_MACHINE\Software\Classes\DAO.DBEngine.120"
    Protected Shared ReadOnly sProgramm As String = AppDomain.CurrentDomain.BaseDirectory
    Protected ReadOnly sBackEnd As String = Path.Combine(Path.GetTempPath(), "dbkomp_" & Guid.NewGuid().ToString("N")) & "/"
    Protected ReadOnly lstMeldungen As New List(Of String)
    Private ReadOnly qAntworten As New Queue(Of Action(Of Form))
    Private ReadOnly lstBeantwortet As New List(Of Form)
    Private WithEvents tmrDialoge As New Timer With {.Interval = 50}

    Protected Sub New()
        Directory.CreateDirectory(sBackEnd)
        Registry.SetValue(sSetting, "CashPro7_BackEnd-Datenbank", sBackEnd & "DatUmsatz_be.mdb")
        Registry.SetValue(sEngineKey, "", "DAO.DBEngine.120")
        tmrDialoge.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmrDialoge.Stop()
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
            frm.Dispose()
        Next
        Directory.Delete(sBackEnd, True)
    End Sub

    ''' <summary>
    ''' The main form as My.Application opens it at the start, with answers for the dialogs of its Load.
    ''' </summary>
    Protected Function Hauptfenster(ParamArray aAntworten As Action(Of Form)()) As frmKomp
        Dim frm As New frmKomp
        Antworten(aAntworten)
        frm.Show()
        Application.DoEvents()
        Assert.Empty(qAntworten)
        Return frm
    End Function

    Protected Shared Function Suchen(Of T As Control)(ctl As Control, sName As String) As T
        Return CType(ctl.Controls.Find(sName, True).Single(), T)
    End Function

    ''' <summary>
    ''' Clicks a button; the answers queued before are given to the dialogs it opens, in order.
    ''' </summary>
    Protected Sub Klicken(ctl As Control, sName As String, ParamArray aAntworten As Action(Of Form)())
        Antworten(aAntworten)
        Suchen(Of Button)(ctl, sName).PerformClick()
        Application.DoEvents()
        Assert.Empty(qAntworten)
    End Sub

    Private Sub Antworten(aAntworten As Action(Of Form)())
        For Each objAntwort As Action(Of Form) In aAntworten
            qAntworten.Enqueue(objAntwort)
        Next
    End Sub

    Private Sub TmrDialoge_Tick(sender As Object, e As EventArgs) Handles tmrDialoge.Tick
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
            If frm.Modal AndAlso frm.Visible AndAlso qAntworten.Count > 0 AndAlso Not lstBeantwortet.Contains(frm) Then
                lstBeantwortet.Add(frm)
                qAntworten.Dequeue()(frm)
            End If
        Next
    End Sub

    Private Shared Function Knopf(frm As Form, sText As String) As Button
        Return frm.Controls.OfType(Of Button).Single(Function(b) b.Text = sText)
    End Function

    ''' <summary>
    ''' Answers a message box with a button and notes its text.
    ''' </summary>
    Protected Function Meldung(sKnopf As String) As Action(Of Form)
        Return Sub(frm)
                   lstMeldungen.Add(CStr(frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)))
                   Knopf(frm, sKnopf).PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Answers an OpenFileDialog by typing the file's path.
    ''' </summary>
    Protected Shared Function Datei(sDatei As String) As Action(Of Form)
        Return Sub(frm)
                   frm.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = sDatei
                   Knopf(frm, "Open").PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Answers a FolderBrowserDialog with a folder: Mono's dialog form holds the dialog as "owner".
    ''' </summary>
    Protected Shared Function Ordner(sOrdner As String) As Action(Of Form)
        Return Sub(frm)
                   CType(frm.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), FolderBrowserDialog).SelectedPath = sOrdner
                   Knopf(frm, "OK").PerformClick()
               End Sub
    End Function

End Class
