''' <summary>
''' Accounts and journal names of the Sage exports, saved as XML in sage.config.xml.
''' </summary>
<Serializable()> _
Public Class cSageConfig
    Public Property CompteTransportVenteNational As String
    Public Property CompteTransportVenteInternational As String
    Public Property CompteTransportAchatNational As String
    Public Property CompteTransportAchatInternational As String
    Public Property CompteTVAClient As String
    Public Property CompteTVAClient2 As String
    Public Property CompteTVAFournisseur As String
    Public Property CompteBanque As String
    Public Property NomJournalCli As String
    Public Property NomJournalFourn As String
    Public Property NomJournalRegl As String
End Class
