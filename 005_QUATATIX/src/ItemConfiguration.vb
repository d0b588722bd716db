''' <summary>
''' Local configuration whose AfterSaveTask is serialized as an XML element and defaults to NewForm
''' on construction.
''' </summary>
Public Class ItemConfiguration
    Inherits gbLocalConfiguration
    Sub New()
        AfterSaveTask = gbLocalConfiguration.AfterSaveMasterTaskEnum.NewForm
    End Sub
    <Xml.Serialization.XmlElement("AfterSaveTask")> _
    Property AfterSaveTask As gbLocalConfiguration.AfterSaveMasterTaskEnum
End Class
