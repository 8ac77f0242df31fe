' STAND-IN: this module stands in for the maker's licence server. It ALWAYS refuses:
' it accepts no licence number and issues none. The real check is the maker's and is not here.

''' <summary>Stand-in for the maker's licence server; every request is refused.</summary>
Public Module Lizenzpruefung

    ''' <summary>Checks a licence number for the product: always refused (False).</summary>
    Public Function LizenzPrüfen(ByVal produkt As String, ByVal lizenznummer As String) As Boolean
        Return False
    End Function

    ''' <summary>Asks for licence numbers for a code: always refused (False), no number is issued.</summary>
    Public Function LizenzAusstellen(ByVal code As String) As Boolean
        Return False
    End Function

End Module
