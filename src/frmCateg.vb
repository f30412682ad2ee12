' Edits categories except id 0, sorted by name; OK saves the changes through the form's data
' context.
Imports Syvoza.slConnect

Public Class frmCateg
    Dim db As dcSageDataContext

    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        db = New dcSageDataContext(gTxMgr.cx)
        CategBindingSource.DataSource = From c In db.Categories Where c.id <> 0 Order By c.nom Select c
    End Sub

    Private Sub btOk_Click(sender As Object, e As EventArgs) Handles btOk.Click
        ' Commits the pending cell edit before saving.
        Me.Validate()
        db.SubmitChanges()
    End Sub
End Class
