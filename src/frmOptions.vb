' Lets the user edit account numbers and journal names held on cfgSage. The Load handler copies
' each value into its text box, and the btOK click handler copies every box back to the same
' member.
Imports System.Windows.Forms

Public Class frmOptions

    ''' <summary>
    ''' Runs once when the form loads, so the boxes show the values at that moment.
    ''' </summary>
    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        tbVenteNat.Text = cfgSage.CompteTransportVenteNational
        tbVenteInter.Text = cfgSage.CompteTransportVenteInternational
        tbAchatNat.Text = cfgSage.CompteTransportAchatNational
        tbAchatInter.Text = cfgSage.CompteTransportAchatInternational
        tbTVAClient.Text = cfgSage.CompteTVAClient
        tbTVAClient2.Text = cfgSage.CompteTVAClient2
        tbTVAFourn.Text = cfgSage.CompteTVAFournisseur
        tbBanque.Text = cfgSage.CompteBanque
        tbJournalClient.Text = cfgSage.NomJournalCli
        tbJournalFourn.Text = cfgSage.NomJournalFourn
        tbJournalRegl.Text = cfgSage.NomJournalRegl
    End Sub

    ''' <summary>
    ''' Writes each box back to the member that filled it, exactly as typed, even when empty. Keep
    ''' this list paired with the Load handler when adding a setting.
    ''' </summary>
    Private Sub btOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOK.Click
        cfgSage.CompteTransportVenteNational = tbVenteNat.Text
        cfgSage.CompteTransportVenteInternational = tbVenteInter.Text
        cfgSage.CompteTransportAchatNational = tbAchatNat.Text
        cfgSage.CompteTransportAchatInternational = tbAchatInter.Text
        cfgSage.CompteTVAClient = tbTVAClient.Text
        cfgSage.CompteTVAClient2 = tbTVAClient2.Text
        cfgSage.CompteTVAFournisseur = tbTVAFourn.Text
        cfgSage.CompteBanque = tbBanque.Text
        cfgSage.NomJournalCli = tbJournalClient.Text
        cfgSage.NomJournalFourn = tbJournalFourn.Text
        cfgSage.NomJournalRegl = tbJournalRegl.Text
    End Sub
End Class
