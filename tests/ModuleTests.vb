Imports System.Reflection
Imports Syvoza.slBase.extDefs
Imports extSage

Public Class ModuleTests

    <Fact>
    Public Sub EveryMenuItemCallsASharedSubWithItsIcon()
        Dim items As New List(Of cMenuDest)
        ' AddMenuItems fills the list it is given, and entries with no text are counted apart from
        ' the buttons.
        frmDetail.AddMenuItems(items)
        Dim buttons = items.Where(Function(i) i.Text IsNot Nothing).ToList()
        Assert.Equal(9, buttons.Count)
        Assert.Equal(3, items.Count - buttons.Count)
        For Each item In buttons
            ' Each button's Action must name a public shared method of frmDetail that takes no
            ' parameters, found by reflection. The action name serves as the assertion message.
            Dim m = GetType(frmDetail).GetMethod(item.Action, BindingFlags.Public Or BindingFlags.Static)
            Assert.True(m IsNot Nothing AndAlso m.GetParameters().Length = 0, item.Action)
        Next
        ' Four of the nine buttons are expected to carry a 32-pixel-wide image.
        Assert.Equal(4, buttons.Where(Function(i) i.Image IsNot Nothing AndAlso i.Image.Width = 32).Count())
    End Sub

    <Fact>
    Public Sub OptionsSavedWithOkComeBackThroughInitModuleAndCancelLeavesThem()
        Dim file = Path.Combine(Application.StartupPath, "sage.config.xml")
        ' With no settings file, InitModule must keep the values already in cfgSage.
        IO.File.Delete(file)
        cfgSage = New cSageConfig With {.CompteBanque = "512000"}
        frmDetail.InitModule()
        Assert.Equal("512000", cfgSage.CompteBanque)

        ' OK must save both edited fields to the file, while the cancelled round with 999 must
        ' leave the file as it was.
        WhenShown(Of frmOptions)(Sub(f)
                                     f.tbBanque.Text = "512100"
                                     f.tbJournalRegl.Text = "BQ"
                                     f.btOK.PerformClick()
                                 End Sub)
        frmDetail.Options()
        Assert.True(IO.File.Exists(file))
        WhenShown(Of frmOptions)(Sub(f)
                                     f.tbBanque.Text = "999"
                                     f.btCancel.PerformClick()
                                 End Sub)
        frmDetail.Options()

        ' Resetting cfgSage before InitModule proves the values come back from the file and not
        ' from memory.
        cfgSage = New cSageConfig
        frmDetail.InitModule()
        Assert.Equal("512100", cfgSage.CompteBanque)
        Assert.Equal("BQ", cfgSage.NomJournalRegl)
        IO.File.Delete(file)
    End Sub
End Class

Public Class UpdateTests

    <Fact>
    Public Sub UpdateExtModulePutsANewerBuildInPlaceAndLeavesAnUpToDateModule()
        ' target is the loaded extSage assembly file, and its bytes are kept for the final check.
        Dim target = GetType(frmDetail).Assembly.Location
        Dim loaded = IO.File.ReadAllBytes(target)
        Dim folder = Directory.CreateDirectory(Path.Combine(Application.StartupPath, "update")).FullName
        ' A dynamic assembly named extSage at version 99.0 is saved in the update folder as a
        ' newer build.
        Dim build = AppDomain.CurrentDomain.DefineDynamicAssembly(New AssemblyName("extSage") With {.Version = New Version(99, 0)}, Emit.AssemblyBuilderAccess.Save, folder)
        build.DefineDynamicModule("extSage", "extSage.dll")
        build.Save("extSage.dll")
        Try
            ' Any form shown during the update is closed at once, so the call can return.
            WhenShown(Of Form)(Sub(f) f.Close())
            frmDetail.UpdateExtModule()
            Assert.Equal(IO.File.ReadAllBytes(Path.Combine(folder, "extSage.dll")), IO.File.ReadAllBytes(target))
            ' The update is expected to leave the previous file at target plus ".old", and moving
            ' it back restores the loaded module for the second round.
            IO.File.Delete(target)
            IO.File.Move(target & ".old", target)

            ' With no build left in the update folder, the module must stay byte for byte as
            ' loaded.
            IO.File.Delete(Path.Combine(folder, "extSage.dll"))
            WhenShown(Of Form)(Sub(f) f.Close())
            frmDetail.UpdateExtModule()
            Assert.Equal(loaded, IO.File.ReadAllBytes(target))
        Finally
            ' The update folder is removed even when an assertion fails.
            Directory.Delete(folder, True)
        End Try
    End Sub
End Class
