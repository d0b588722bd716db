' Extends gbLocalConfiguration with a customer after-save task that XmlSerializer reads and writes
' as an element.
Imports System.Xml.Serialization
Public Class CustomerConfiguration
    Inherits gbLocalConfiguration

    Public Sub New()
        With Me
            ' XmlSerializer runs this constructor before reading, so a file without the element
            ' keeps NewForm.
            .AfterSaveTask = gbLocalConfiguration.AfterSaveMasterTaskEnum.NewForm
        End With
    End Sub

    <XmlElement(ElementName:="AfterSaveTask")>
    Public Property AfterSaveTask As gbLocalConfiguration.AfterSaveMasterTaskEnum

End Class
