Option Strict On
Option Explicit On
Module modAllgemein


#Region "bAllgemein"

#Region "Datei"


    ''' <summary>
    ''' [Änderung][18.02.2019] Public Funktion GetPath()
    ''' </summary>
    Public Function GetPath() As String
        ' Returns the executable's folder with a trailing backslash, so callers append only a file
        ' name, e.g. GetPath() & "FastClient.exe".
        Dim sPath As String = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\"
        Return sPath
    End Function

    ''' <summary>
    ''' [Erstellt][24.10.2019] Public Sub FileDelete(sFile as String)
    ''' </summary>
    ''' <param name="sFile">Pfad der Datei</param>
    Public Sub FileDelete(sFile As String)
        ' A missing file is skipped silently; a failed delete is logged and not rethrown, so
        ' callers cannot tell it failed.
        Try
            ' lösche Datei 
            If IO.File.Exists(sFile) = True Then
                My.Computer.FileSystem.DeleteFile(sFile)
            End If
        Catch ex As Exception
            Fehlerbehandlung(CStr(Now()), ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub

#End Region

#Region "Fehler"

    ''' <summary>
    ''' Public Sub Fehlerbehandlung(sZeit As String, sFehler As String)
    ''' </summary>
    ''' <param name="sZeit">Zeitpunkt des Fehlers</param>
    ''' <param name="sFehler">Fehlermeldung mit StackTrace</param>
    Public Sub Fehlerbehandlung(sZeit As String, sFehler As String)
        ' The error is logged, not shown: time and text are appended to the error log in the
        ' program folder.
        IO.File.AppendAllText(GetPath() & "Fehlerprotokoll.log", sZeit & vbNewLine & sFehler & vbNewLine & vbNewLine)
    End Sub

#End Region

#End Region

End Module
