' REPLACEMENT for the three functions of the sevZIP Windows DLL that ZIP - Entpacken calls
' (sevZIP_Init, sevZIP_CheckZipFile, sevZIP_UnzipEx). The DLL cannot be had here; these do the
' real work with SharpZipLib. Written from the program's own calls, nothing more.
Imports System.IO
Imports ICSharpCode.SharpZipLib.Checksum
Imports ICSharpCode.SharpZipLib.Zip

Namespace sevZIP

    Public Module sevZIP_Funktionen

        ''' <summary>
        ''' Takes the licence key and returns 0; no key is judged here.
        ''' </summary>
        Public Function sevZIP_Init(sLizenz As String) As Integer
            Return 0
        End Function

        ''' <summary>
        ''' 0 when every file in the archive can be read with the password; 1 for a damaged archive
        ''' or a password that does not open it; 2 for an archive without files.
        ''' </summary>
        Public Function sevZIP_CheckZipFile(sZipDatei As String, sPasswort As String) As Integer
            Try
                Using zf As New ZipFile(sZipDatei)
                    zf.Password = sPasswort
                    Dim iDateien As Integer = 0
                    For Each objEintrag As ZipEntry In zf
                        If objEintrag.IsFile Then
                            Dim objCrc As New Crc32()
                            Dim bytPuffer(8191) As Byte
                            Using s As Stream = zf.GetInputStream(objEintrag)
                                Dim iGelesen As Integer = s.Read(bytPuffer, 0, bytPuffer.Length)
                                Do While iGelesen > 0
                                    objCrc.Update(New ArraySegment(Of Byte)(bytPuffer, 0, iGelesen))
                                    iGelesen = s.Read(bytPuffer, 0, bytPuffer.Length)
                                Loop
                            End Using
                            If objCrc.Value <> objEintrag.Crc Then Return 1
                            iDateien += 1
                        End If
                    Next
                    If iDateien = 0 Then Return 2
                End Using
                Return 0
            Catch ex As Exception
                Return 1
            End Try
        End Function

        ''' <summary>
        ''' Unpacks the files whose names match sMaske into sZielordner, keeping the archive's
        ''' folders and overwriting files that are there; returns how many files were written.
        ''' </summary>
        Public Function sevZIP_UnzipEx(sZipDatei As String, sZielordner As String, sMaske As String, lngPfadeErhalten As Integer, sPasswort As String, lngUeberschreiben As Integer, lngFenster As Integer) As Integer
            Dim iAnzahl As Integer = 0
            Using zf As New ZipFile(sZipDatei)
                zf.Password = sPasswort
                For Each objEintrag As ZipEntry In zf
                    If objEintrag.IsFile AndAlso Path.GetFileName(objEintrag.Name) Like sMaske Then
                        Dim sZiel As String = Path.Combine(sZielordner, objEintrag.Name)
                        Directory.CreateDirectory(Path.GetDirectoryName(sZiel))
                        Using q As Stream = zf.GetInputStream(objEintrag), z As Stream = File.Create(sZiel)
                            q.CopyTo(z)
                        End Using
                        iAnzahl += 1
                    End If
                Next
            End Using
            Return iAnzahl
        End Function

    End Module

End Namespace
