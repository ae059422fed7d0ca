' STAND-IN for Microsoft Access (msaccess.exe), a host program that is not rebuilt here. It does the
' one thing MDB-Reparatur asks of it: "msaccess.exe <database> /compact" compacts that file in place
' with the engine stand-in's rule (DAO.DBEngine). A missing or non-database file ends with a
' message and exit code 1.
Imports System.IO

Module msaccess

    Function Main(sArgumente As String()) As Integer
        Try
            Dim sDatei As String = sArgumente.First(Function(s) s.ToLower() <> "/compact")
            If Not sArgumente.Any(Function(s) s.ToLower() = "/compact") Then Throw New ArgumentException("Nur /compact wird unterstützt.")
            Dim sKopie As String = sDatei & ".komp"
            Call New DAO.DBEngine().CompactDatabase(sDatei, sKopie)
            File.Delete(sDatei)
            File.Move(sKopie, sDatei)
            Return 0
        Catch ex As Exception
            Console.Error.WriteLine("msaccess: " & ex.Message)
            Return 1
        End Try
    End Function

End Module
