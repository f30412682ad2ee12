' Options dialog exposing the chosen date range and whether items already exported are included.
Imports Syvoza.slBase
Imports Syvoza.slCommun
Public Class frmExportOpt

    Private Sub frmExportOpt_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The designer's selector is removed, wrapped in a new ucMagSel, and the wrapper is added
        ' in its place.
        Controls.Remove(elemSel)
        elemSel = New ucMagSel(elemSel)
        Controls.Add(elemSel)
        elemSel.InitSelectionMode()
    End Sub

    Public ReadOnly Property StartDate As Date
        Get
            Return DateSel.StartDate
        End Get
    End Property

    Public ReadOnly Property EndDate As Date
        Get
            Return DateSel.EndDate
        End Get
    End Property

    Public ReadOnly Property IncludeExported As Boolean
        Get
            Return chkIncludeExport.Checked
        End Get
    End Property
End Class
