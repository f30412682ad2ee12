' Stand-in for the host program's base library (Syvoza.slBase): the menu items a module adds, its
' extension updater and the dialog base form.
Imports System.Configuration
Imports System.Reflection

Namespace Syvoza.slBase

    Public Module extDefs

        ''' <summary>
        ''' A button of the host's ribbon (tab, group): its text, the Shared Sub of the module's entry
        ''' class that a click calls, its icon and tooltip. Without text it is a separator.
        ''' </summary>
        Public Class cMenuDest
            Public ReadOnly Tab, Group, Text, Action, ToolTip As String
            Public ReadOnly Image As Image

            Public Sub New(tab As String, group As String, text As String, action As String, image As Image, toolTip As String)
                Me.Tab = tab
                Me.Group = group
                Me.Text = text
                Me.Action = action
                Me.Image = image
                Me.ToolTip = toolTip
            End Sub

            Public Sub New(tab As String, group As String)
                Me.New(tab, group, Nothing, Nothing, Nothing, Nothing)
            End Sub
        End Class

        ''' <summary>
        ''' Puts a newer build of the module's DLL (higher assembly version), found in the update folder
        ''' (setting UpdateFolder, default "update" beside the host), in place of the loaded file.
        ''' </summary>
        Public Sub UpdateExtension(ext As Assembly)
            Dim folder = Path.Combine(Application.StartupPath, If(ConfigurationManager.AppSettings("UpdateFolder"), "update"))
            Dim target = ext.Location
            Dim candidate = Path.Combine(folder, Path.GetFileName(target))
            If File.Exists(candidate) AndAlso AssemblyName.GetAssemblyName(candidate).Version > ext.GetName().Version Then
                ' The loaded file is moved aside, not overwritten, while the module still runs from it.
                File.Delete(target & ".old")
                File.Move(target, target & ".old")
                File.Copy(candidate, target)
                MessageBox.Show("Le module a été mis à jour. Redémarrez le programme.", "Mise à jour")
            Else
                MessageBox.Show("Le module est à jour.", "Mise à jour")
            End If
        End Sub
    End Module

    Public Class frmBaseDlg
        Inherits Form

        Public Sub New()
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            StartPosition = FormStartPosition.CenterParent
        End Sub
    End Class
End Namespace
