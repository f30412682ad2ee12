Imports Syvoza.slConnect
Imports extSage

Public Class AccountTests

    <Fact>
    Public Sub CategAccountSavesOnValiderNotOnAnnulerAndLeavesOutIdZero()
        ' Every test starts on its own new database file, so edits saved here cannot leak into
        ' other tests.
        FreshDb()
        Dim names, sorted As List(Of String)
        ' WhenShown only arms a timer, and the lambda runs later inside the modal loop that
        ' CategAccount opens further down. The registration must therefore come before that call.
        WhenShown(Of frmCateg)(Sub(f)
                                   ' read collects the Nom cell of each grid row in display order,
                                   ' so the same query can be taken before and after sorting.
                                   Dim read = Function() f.DataGridView.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Nom").Value)).ToList()
                                   names = read()
                                   ' Row 0 is edited before the sort, while it still holds the
                                   ' first name of the initial order. The final assertion expects
                                   ' that value on category id 2.
                                   f.DataGridView.Rows(0).Cells("CompteNat").Value = "706000"
                                   ' Sorting by Nom descending reorders the rows, so the saved
                                   ' account has to follow the category and not the row position.
                                   f.DataGridView.Sort(f.DataGridView.Columns("Nom"), ComponentModel.ListSortDirection.Descending)
                                   sorted = read()
                                   ' Ok is the step expected to write the grid edits back to the
                                   ' database.
                                   f.btOk.PerformClick()
                               End Sub)
        frmDetail.CategAccount()
        ' The second round edits the same cell and then cancels, so 999999 must not reach the
        ' database and 706000 stays.
        WhenShown(Of frmCateg)(Sub(f)
                                   f.DataGridView.Rows(0).Cells("CompteNat").Value = "999999"
                                   f.btCancel.PerformClick()
                               End Sub)
        frmDetail.CategAccount()

        ' Only two categories are expected in the grid, in ascending name order.
        Assert.Equal({"Chaussures", "Vestes"}, names)
        Assert.Equal({"Vestes", "Chaussures"}, sorted)
        Assert.Equal("706000", New dcSageDataContext(gTxMgr.cx).Categories.Single(Function(c) c.id = 2).compteNat)
    End Sub

    <Fact>
    Public Sub ModelAccountFiltersAndSavesTheEditInTheCheckedSchemesColumn()
        FreshDb()
        Dim byCateg, byFourn As List(Of String)
        Dim shown As New List(Of Boolean)
        WhenShown(Of frmModel)(Sub(f)
                                   ' Each row is read as model name and category account, for
                                   ' example "Botte/707200".
                                   Dim models = Function() f.ModelDataGridView.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Model").Value) & "/" & CStr(r.Cells("cmptCategNat").Value)).ToList()
                                   f.chkCateg.Checked = True
                                   f.cbCateg.SelectedValue = 2
                                   f.btFilterModel.PerformClick()
                                   byCateg = models()
                                   ' Unchecking the category box before the supplier filter keeps
                                   ' the two filters from combining.
                                   f.chkCateg.Checked = False
                                   f.chkFourn.Checked = True
                                   f.cbFourn.SelectedValue = 20
                                   f.btFilterModel.PerformClick()
                                   byFourn = models()
                                   ' The four scheme buttons and the four account columns are
                                   ' paired by index. Checking a button must show its column both
                                   ' by name and at position 5 + i, so the columns are expected at
                                   ' indices 5 to 8 in this order.
                                   Dim schemes = {f.rbNational, f.rbInternational, f.rbCE, f.rbFrExo}
                                   Dim columns = {"CmptModelNat", "CmptModelExport", "CmptModelCE", "CmptModelFRExo"}
                                   For i = 0 To 3
                                       schemes(i).Checked = True
                                       shown.Add(f.ModelDataGridView.Columns(columns(i)).Visible AndAlso f.ModelDataGridView.Columns(5 + i).Visible)
                                       ' Row 0, which is Blazer after the supplier filter, gets
                                       ' "700" to "703", one per column. All four must survive the
                                       ' scheme switches and be saved.
                                       f.ModelDataGridView(columns(i), 0).Value = "70" & i
                                   Next
                                   f.rbNational.Checked = True
                                   ' Clearing Parka's national account checks that an emptied cell
                                   ' is saved as null and is not skipped.
                                   f.ModelDataGridView("CmptModelNat", 1).Value = Nothing
                                   f.btOk.PerformClick()
                               End Sub)
        frmDetail.ModelAccount()

        Assert.Equal({"Botte/707200", "Derby/707200"}, byCateg)
        Assert.Equal({"Blazer/707100", "Parka/707100"}, byFourn)
        Assert.Equal({True, True, True, True}, shown)
        Dim blazer = New dcSageDataContext(gTxMgr.cx).Models.Single(Function(m) m.nom = "Blazer")
        Assert.Equal({"700", "701", "702", "703"}, {blazer.compteNat, blazer.compteExport, blazer.compteCE, blazer.compteFRExo})
        Assert.Null(New dcSageDataContext(gTxMgr.cx).Models.Single(Function(m) m.nom = "Parka").compteNat)
    End Sub
End Class
