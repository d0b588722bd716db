''' <summary>
''' Extends the local configuration with an after-save task setting that defaults to NewForm.
''' </summary>
Public Class AccountConfiguration
    Inherits gbLocalConfiguration

    Public Sub New()
        MyBase.New
        With Me
            .AfterSaveTask = gbLocalConfiguration.AfterSaveMasterTaskEnum.NewForm
        End With
    End Sub

    ''' <summary>
    ''' XmlSerializer runs the constructor first, so a saved element overrides the NewForm default.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(ElementName:="AfterSaveTask")>
    Public Property AfterSaveTask As gbLocalConfiguration.AfterSaveMasterTaskEnum

End Class
