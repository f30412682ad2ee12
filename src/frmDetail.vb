' Registers the Sage module's menu entries and the shared methods they name, keeping settings in
' an XML file in the startup folder. AddMenuItems gives each entry a caption and the name of one
' of the shared methods below. Those methods open the category, model and options dialogs or hand
' off to Export. InitModule fills defs.cfgSage from the file, and Options writes it back.
Imports System.Collections.Generic
Imports Syvoza.slBase.extDefs
Imports Syvoza.slTools.cXMLConfig

Public Class frmDetail
    Shared configFile As String = Application.StartupPath + "\sage.config.xml"

    Shared Sub InitModule()
        ' The current defs.cfgSage is passed in with the path, and the result, cast to
        ' cSageConfig, replaces it.
        defs.cfgSage = CType(LoadConfig(configFile, defs.cfgSage), cSageConfig)
    End Sub

    Public Shared Sub AddMenuItems(ByVal buttons As List(Of cMenuDest))
        buttons.Add(New cMenuDest("rbTabFiches", "Sage", "Comptes catégories", "CategAccount", My.Resources.categ_32, "Edition des comptes des catégories"))
        buttons.Add(New cMenuDest("rbTabFiches", "Sage", "Comptes modèles", "ModelAccount", My.Resources.model_32, "Edition des comptes des modèles"))
        ' A two-argument entry carries no caption or method name; one closes each block of related
        ' entries.
        buttons.Add(New cMenuDest("rbTabFiches", "Sage"))

        buttons.Add(New cMenuDest("rbTabFiches", "Sage", "Export factures pnm", "ExportFactExt", Nothing, "Export des factures GC au format sage"))
        buttons.Add(New cMenuDest("rbTabFiches", "Sage", "Export factures csv", "ExportFactExtCSV", Nothing, "Export des factures GC au format csv"))
        buttons.Add(New cMenuDest("rbTabFiches", "Sage", "Export règlements csv", "ExportReglCSV", Nothing, "Export des règlements GC au format csv"))
        buttons.Add(New cMenuDest("rbTabFiches", "Sage"))


        buttons.Add(New cMenuDest("rbTabFiches", "Sage", "Export factures fournisseurs pnm", "ExportFactFourn", Nothing, "Export des factures fournisseurs au format sage"))
        buttons.Add(New cMenuDest("rbTabFiches", "Sage", "Export factures fournisseurs csv", "ExportFactFournCSV", Nothing, "Export des factures fournisseurs au format csv"))
        buttons.Add(New cMenuDest("rbTabFiches", "Sage"))

        buttons.Add(New cMenuDest("rbTabFiches", "Sage", "Options", "Options", My.Resources.Options_32, "Options sage"))
        buttons.Add(New cMenuDest("rbTabFiches", "Sage", "Mise à jour", "UpdateExtModule", My.Resources.update_32, "Mise à jour du module"))
    End Sub

    Public Shared Sub CategAccount()
        ' Using disposes the modal form once it closes, so each call builds a fresh form and, for
        ' frmCateg, a fresh data context.
        Using f As New frmCateg
            f.ShowDialog()
        End Using
    End Sub

    Public Shared Sub ModelAccount()
        Using f As New frmModel
            f.ShowDialog()
        End Using
    End Sub

    Public Shared Sub Options()
        Using f As New frmOptions
            ' The file is rewritten only when the dialog returns OK.
            If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                SaveConfig(configFile, defs.cfgSage)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' The Boolean picks the variant of each export; the supplier entry points pass True, the
    ''' others False.
    ''' </summary>
    Public Shared Sub ExportFactExt()
        Export.ExportFact(False)
    End Sub

    Public Shared Sub ExportFactFourn()
        Export.ExportFact(True)
    End Sub

    Public Shared Sub ExportFactExtCSV()
        Export.ExportFactCSV(False)
    End Sub

    Public Shared Sub ExportFactFournCSV()
        Export.ExportFactCSV(True)
    End Sub

    Public Shared Sub ExportReglCSV()
        Export.ExportReglCSV()
    End Sub

    Public Shared Sub UpdateExtModule()
        ' The host replaces the loaded DLL; the module only tells which assembly is its own.
        UpdateExtension(GetType(frmDetail).Assembly)
    End Sub
End Class
