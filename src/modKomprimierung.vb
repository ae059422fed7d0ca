Module modKomprimierung

#Region "Komprimierung"

    ''' <summary>
    ''' Public Function CompactDatabase(sQuelle As String, sZiel As String) As Boolean
    ''' </summary>
    ''' <param name="sQuelle">Pfad der Datenbank</param>
    ''' <param name="sZiel">Pfad der komprimierten Kopie</param>
    Public Function CompactDatabase(sQuelle As String, sZiel As String) As Boolean
        ' The Access database engine (late bound) writes a compacted copy; True only when the
        ' target was written.
        Try
            CreateObject("DAO.DBEngine.120").CompactDatabase(sQuelle, sZiel)
            Return IO.File.Exists(sZiel)
        Catch ex As Exception
            Fehlerbehandlung(CStr(Now()), ex.Message & vbNewLine & ex.StackTrace)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Public Function AccDBKomprimierung() As Boolean
    ''' </summary>
    ''' <returns>True, wenn die Access DBEngine120 erstellt werden kann</returns>
    Public Function AccDBKomprimierung() As Boolean
        Try
            CreateObject("DAO.DBEngine.120")
            Return True
        Catch ex As Exception
            Fehlerbehandlung(CStr(Now()), ex.Message & vbNewLine & ex.StackTrace)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Public Function CompactDatabase_AccDB(sQuelle, sZiel, bytCheckCashPro7, ByRef bytFehlerNr) As Boolean
    ''' </summary>
    ''' <param name="bytCheckCashPro7">0 für cashpro7.accdb, 1 für jede andere accdb-Datei</param>
    ''' <param name="bytFehlerNr">wird bei einem Fehler auf 1 gesetzt</param>
    Public Function CompactDatabase_AccDB(sQuelle As String, sZiel As String, bytCheckCashPro7 As Byte, ByRef bytFehlerNr As Byte) As Boolean
        If CompactDatabase(sQuelle, sZiel) = True Then Return True
        bytFehlerNr = 1
        Return False
    End Function

#End Region

End Module
