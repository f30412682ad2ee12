Imports Syvoza.slConnect

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Helpers

    ''' <summary>Opens the host's connection on a new database of the tests' own, with the sample rows.</summary>
    Public Function FreshDb() As extSage.dcSageDataContext
        gTxMgr.cx?.Close()
        Dim file = Path.Combine(Path.GetTempPath(), "extSage-test-" & Guid.NewGuid().ToString("N") & ".db")
        gTxMgr.Open(file)
        Return New extSage.dcSageDataContext(gTxMgr.cx)
    End Function

    ''' <summary>Runs act on the form of type T as soon as a modal loop shows it.</summary>
    Public Sub WhenShown(Of T As Form)(act As Action(Of T))
        Dim tm As New Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                Dim f = Application.OpenForms.OfType(Of T)().LastOrDefault()
                                If f IsNot Nothing AndAlso f.Visible Then
                                    tm.Dispose()
                                    act(f)
                                End If
                            End Sub
        tm.Start()
    End Sub
End Module
