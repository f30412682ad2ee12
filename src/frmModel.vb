Imports extSage.dcSageDataContext
Imports slTools.slMessageBox
Imports slTools.slCurrentData

Public Class frmModel
	Dim db As dcSageDataContext
    ''' <summary>
    ''' Skips value changes raised while the form is being built.
    ''' </summary>
    Dim isInitialized As Boolean = False
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        db = New dcSageDataContext(Syvoza.slConnect.defs.gTxMgr.cx)

        CategBindingSource.DataSource = (From c In db.Categories Where c.id <> 0 Order By c.nom Select New With {c.id, c.nom})

        ' These names must match the anonymous type's properties.
        cbCateg.ValueMember = "id"
        cbCateg.DisplayMember = "nom"

        FournBindingSource.DataSource = (From f In db.FournMags Where f.Type = 1 Order By f.raison_sociale Select New With {f.id, f.raison_sociale})
        cbFourn.ValueMember = "id"
        cbFourn.DisplayMember = "raison_sociale"

		RefreshCols()
        isInitialized = True

        AddHandler btFilterModel.Click, AddressOf btFilterModel_Click
    End Sub

    ''' <summary>
    ''' Indexes follow the AddRange order: 5 to 8 are the category accounts and 9 to 12 the model
    ''' accounts, national, export, C.E., France exo. Reordering the columns breaks this.
    ''' </summary>
    Private Sub RefreshCols()
        ModelDataGridView.Columns(5).Visible = rbNational.Checked
        ModelDataGridView.Columns(6).Visible = rbInternational.Checked
        ModelDataGridView.Columns(7).Visible = rbCE.Checked
        ModelDataGridView.Columns(8).Visible = rbFrExo.Checked

        ModelDataGridView.Columns(9).Visible = rbNational.Checked
        ModelDataGridView.Columns(10).Visible = rbInternational.Checked
        ModelDataGridView.Columns(11).Visible = rbCE.Checked
        ModelDataGridView.Columns(12).Visible = rbFrExo.Checked
    End Sub

	Private Sub btOk_Click(sender As System.Object, e As System.EventArgs) Handles btOk.Click
        ' Validate commits the pending cell edit, so its value reaches the model before
        ' SubmitChanges.
        Me.Validate()
        db.SubmitChanges()
	End Sub

    ''' <summary>
    ''' Shows the models of the checked category and supplier filters, with their category's accounts
    ''' and their own, under the grid's DataPropertyNames.
    ''' </summary>
    Private Sub btFilterModel_Click(sender As Object, e As EventArgs)
        Dim q = From m In db.Models Join c In db.Categories On m.idCateg Equals c.id
                Join sc In db.SousCategories On m.idSousCateg Equals sc.id
                Join f In db.FournMags On m.idFourn Equals f.id
        If chkCateg.Checked Then
            Dim idCateg As Integer = CType(cbCateg.SelectedValue, Integer)
            q = q.Where(Function(x) x.m.idCateg = idCateg)
        End If
        If chkFourn.Checked Then
            Dim idFourn As Integer = CType(cbFourn.SelectedValue, Integer)
            q = q.Where(Function(x) x.m.idFourn = idFourn)
        End If
        ModelBindingSource.DataSource = (From x In q Order By x.m.nom Select New With {.idMod = x.m.id, .fourn = x.f.raison_sociale, .cat = x.c.nom, .scat = x.sc.nom, .model = x.m.nom,
            .catAccountNat = x.c.compteNat, .catAccountExport = x.c.compteExport, .catAccountCE = x.c.compteCE, .catAccountFRExo = x.c.compteFRExo,
            .modelAccountNat = x.m.compteNat, .modelAccountExport = x.m.compteExport, .modelAccountCE = x.m.compteCE, .modelAccountFRExo = x.m.compteFRExo}).ToList()
        ' Under Mono the grid maps its columns to the new list's properties only when its DataSource
        ' is set again.
        ModelDataGridView.DataSource = Nothing
        ModelDataGridView.DataSource = ModelBindingSource
    End Sub

    Private Sub ModelDataGridView_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ModelDataGridView.CellEndEdit

    End Sub

    ''' <summary>
    ''' Only the model account column of the checked scheme is visible, so the checked radio button
    ''' tells which field the edited cell maps to. An emptied cell holds DBNull or Nothing, not a
    ''' String, so TryCast gives Nothing and the account is cleared; a failure is shown.
    ''' </summary>
    Private Sub ModelDataGridView_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ModelDataGridView.CellValueChanged
        If isInitialized Then
            Try
                Dim idModel As Integer = CType(ModelDataGridView("idMod", e.RowIndex).Value, Integer)
                Dim s As String = TryCast(ModelDataGridView(e.ColumnIndex, e.RowIndex).Value, String)
                If rbNational.Checked Then
                    Dim m = (From md In db.Models Where md.id = idModel).First
                    m.compteNat = s

                ElseIf rbInternational.Checked Then
                    Dim m = (From md In db.Models Where md.id = idModel).First
                    m.compteExport = s

                ElseIf rbCE.Checked Then
                    Dim m = (From md In db.Models Where md.id = idModel).First
                    m.compteCE = s

                ElseIf rbFrExo.Checked Then
                    Dim m = (From md In db.Models Where md.id = idModel).First
                    m.compteFRExo = s

                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, Text)
            End Try

        End If
    End Sub

	Private Sub rbNational_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbNational.CheckedChanged
		RefreshCols()
	End Sub

	Private Sub rbInternational_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbInternational.CheckedChanged
		RefreshCols()
	End Sub

	Private Sub rbCE_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbCE.CheckedChanged
		RefreshCols()
	End Sub

	Private Sub rbFrExo_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbFrExo.CheckedChanged
		RefreshCols()
	End Sub
End Class
