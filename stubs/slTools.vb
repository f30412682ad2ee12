' Stand-in for the host program's tools library (Syvoza.slTools): the tool window base form and
' the XML settings files.
Imports System.Xml.Serialization

Namespace Syvoza.slTools

    Public Class frmToolsBase
        Inherits Form

        Public Sub New()
            StartPosition = FormStartPosition.CenterParent
        End Sub
    End Class

    Public Class cXMLConfig

        ''' <summary>The settings read from file, or current when there is no file.</summary>
        Public Shared Function LoadConfig(file As String, current As Object) As Object
            If Not IO.File.Exists(file) Then Return current
            Using s = IO.File.OpenRead(file)
                Return New XmlSerializer(current.GetType()).Deserialize(s)
            End Using
        End Function

        Public Shared Sub SaveConfig(file As String, settings As Object)
            Using s = IO.File.Create(file)
                Call New XmlSerializer(settings.GetType()).Serialize(s, settings)
            End Using
        End Sub
    End Class
End Namespace
