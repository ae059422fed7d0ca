''' <summary>
''' Export for a tax audit: the screen of uctl_tableexport for the sales database DatUmsatz_be.mdb.
''' </summary>
Public Class Uctl_exportpruef
    Inherits uctl_tableexport

    Protected Overrides ReadOnly Property DatenbankName As String
        Get
            Return "DatUmsatz_be.mdb"
        End Get
    End Property

End Class
