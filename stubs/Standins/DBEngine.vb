' STAND-IN for the Access database engine (COM ProgID DAO.DBEngine.120), which is Windows COM and
' cannot be had here. CreateObject("DAO.DBEngine.120") finds this class by its ProgId.
' It holds only the members the program calls: CompactDatabase checks the source as the engine does
' and writes the target as a plain copy; OpenDatabase and its recordsets read the tables through
' Debian's mdbtools (mdb-tables, mdb-export).
Imports System.Collections.Generic
Imports System.Diagnostics
Imports System.IO
Imports System.Runtime.InteropServices

Namespace DAO

    <ProgId("DAO.DBEngine.120")>
    Public Class DBEngine

        Public Sub CompactDatabase(sQuelle As String, sZiel As String)
            If Not File.Exists(sQuelle) Then Throw New FileNotFoundException("Die Datenbank '" & sQuelle & "' wurde nicht gefunden.", sQuelle)
            If File.Exists(sZiel) Then Throw New IOException("Die Datenbank '" & sZiel & "' ist bereits vorhanden.")
            Dim bytDaten As Byte() = File.ReadAllBytes(sQuelle)
            ' Jet (.mdb) and ACE (.accdb) files name their engine at byte 4 of the header.
            Dim sKopf As String = Text.Encoding.ASCII.GetString(bytDaten, 4, Math.Min(15, Math.Max(0, bytDaten.Length - 4)))
            If sKopf <> "Standard Jet DB" AndAlso sKopf <> "Standard ACE DB" Then
                Throw New InvalidDataException("'" & sQuelle & "' ist keine Access-Datenbank.")
            End If
            File.WriteAllBytes(sZiel, bytDaten)
        End Sub

        Public Function OpenDatabase(sDatei As String) As Database
            If Not File.Exists(sDatei) Then Throw New FileNotFoundException("Die Datenbank '" & sDatei & "' wurde nicht gefunden.", sDatei)
            Return New Database(Path.GetFullPath(sDatei))
        End Function

        ''' <summary>
        ''' Runs an mdbtools program and returns what it printed; a failure is raised as an error.
        ''' </summary>
        Friend Shared Function MdbTools(sProgramm As String, ParamArray sArgumente As String()) As String
            Dim psi As New ProcessStartInfo(sProgramm) With {
                .UseShellExecute = False,
                .RedirectStandardOutput = True,
                .RedirectStandardError = True,
                .StandardOutputEncoding = Text.Encoding.UTF8
            }
            For Each sArgument As String In sArgumente
                psi.Arguments &= " """ & sArgument.Replace("""", "\""") & """"
            Next
            Using p As Process = Process.Start(psi)
                Dim sAusgabe As String = p.StandardOutput.ReadToEnd()
                Dim sFehler As String = p.StandardError.ReadToEnd()
                p.WaitForExit()
                If p.ExitCode <> 0 Then Throw New IOException(sProgramm & ": " & sFehler)
                Return sAusgabe
            End Using
        End Function
    End Class

    Public Class Database
        Private ReadOnly sDatei As String

        Public ReadOnly Property TableDefs As New List(Of TableDef)

        Friend Sub New(sDatei As String)
            Me.sDatei = sDatei
            For Each sName As String In DBEngine.MdbTools("mdb-tables", "-1", "-S", sDatei).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
                TableDefs.Add(New TableDef With {.Name = sName})
            Next
        End Sub

        Public Function OpenRecordset(sName As String) As Recordset
            Return New Recordset(DBEngine.MdbTools("mdb-export", sDatei, sName))
        End Function

        Public Sub Close()
        End Sub
    End Class

    Public Class TableDef
        Public Property Name As String
    End Class

    Public Class Field
        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class Recordset
        Private ReadOnly lstZeilen As List(Of List(Of Object))
        Private iZeile As Integer

        Public ReadOnly Property Fields As New List(Of Field)

        ''' <summary>
        ''' Reads mdb-export's CSV: the header row, then one row per record. A quoted value keeps
        ''' commas, line breaks and doubled quotes; an empty unquoted value is Null.
        ''' </summary>
        Friend Sub New(sCsv As String)
            lstZeilen = New List(Of List(Of Object))
            Dim lstZeile As New List(Of Object)
            Dim sbWert As New Text.StringBuilder
            Dim bInQuotes As Boolean = False
            Dim bGequotet As Boolean = False
            Dim i As Integer = 0
            Do While i < sCsv.Length
                Dim c As Char = sCsv(i)
                If bInQuotes Then
                    If c <> """"c Then
                        sbWert.Append(c)
                    ElseIf i + 1 < sCsv.Length AndAlso sCsv(i + 1) = """"c Then
                        sbWert.Append(c)
                        i += 1
                    Else
                        bInQuotes = False
                    End If
                ElseIf c = """"c Then
                    bInQuotes = True
                    bGequotet = True
                ElseIf c = ","c OrElse c = vbLf Then
                    lstZeile.Add(If(sbWert.Length = 0 AndAlso Not bGequotet, CObj(DBNull.Value), sbWert.ToString()))
                    sbWert.Clear()
                    bGequotet = False
                    If c = vbLf Then
                        lstZeilen.Add(lstZeile)
                        lstZeile = New List(Of Object)
                    End If
                Else
                    sbWert.Append(c)
                End If
                i += 1
            Loop
            For Each oName As Object In lstZeilen(0)
                Fields.Add(New Field With {.Name = Convert.ToString(oName)})
            Next
            iZeile = 0
            MoveNext()
        End Sub

        Public ReadOnly Property EOF As Boolean
            Get
                Return iZeile >= lstZeilen.Count
            End Get
        End Property

        Public Sub MoveNext()
            iZeile += 1
            If EOF Then Exit Sub
            For iFeld As Integer = 0 To Fields.Count - 1
                Fields(iFeld).Value = lstZeilen(iZeile)(iFeld)
            Next
        End Sub

        Public Sub Close()
        End Sub
    End Class

End Namespace
