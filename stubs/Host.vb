' Stand-in for the host program: opens its database (setting DbFile, default syvoza.db beside
' it), loads extSage.dll from beside itself, calls its InitModule and AddMenuItems, and shows a
' button for each menu item; a click calls the Shared Sub that the item names.
Imports System.Configuration
Imports System.Reflection
Imports Syvoza.slBase.extDefs
Imports Syvoza.slConnect

Namespace Syvoza

    Public Module Host

        Public Sub Main()
            Application.EnableVisualStyles()
            gTxMgr.Open(Path.Combine(Application.StartupPath, If(ConfigurationManager.AppSettings("DbFile"), "syvoza.db")))
            Dim entry = Assembly.LoadFrom(Path.Combine(Application.StartupPath, "extSage.dll")).GetType("extSage.frmDetail")
            entry.GetMethod("InitModule").Invoke(Nothing, Nothing)
            Dim items As New List(Of cMenuDest)
            entry.GetMethod("AddMenuItems").Invoke(Nothing, {items})

            Dim window As New Form With {.Text = "Syvoza - " & items(0).Tab & " / " & items(0).Group, .Width = 1100, .Height = 140}
            Dim bar As New FlowLayoutPanel With {.Dock = DockStyle.Fill}
            Dim tips As New ToolTip
            For Each item In items
                If item.Text Is Nothing Then
                    bar.Controls.Add(New Label With {.BorderStyle = BorderStyle.Fixed3D, .Width = 2, .Height = 70})
                    Continue For
                End If
                Dim action = item.Action
                Dim bt As New Button With {.Text = item.Text, .Image = item.Image, .TextImageRelation = TextImageRelation.ImageAboveText, .Width = 90, .Height = 70}
                tips.SetToolTip(bt, item.ToolTip)
                AddHandler bt.Click, Sub() entry.GetMethod(action).Invoke(Nothing, Nothing)
                bar.Controls.Add(bt)
            Next
            window.Controls.Add(bar)
            Application.Run(window)
        End Sub
    End Module
End Namespace
