''' <summary>
''' Per-form settings are kept as XML files in a given folder, each named by a GUID plus the ".lfc"
''' extension, and are edited in a property grid, where the Browsable, Category and Description
''' attributes apply. Save serializes with the object's runtime type, and LoadFromFile rebuilds an
''' object of a type the caller chooses. Choosing Yes for Reset asks for confirmation and then
''' raises ResetConfiguration, which the overridable ResetConfig handles, so subclasses supply the
''' actual reset. CheckFormCompablity accepts a Stimulsoft report file only when its "FormGuid" item
''' matches the given id. AccountFilterOptions gives string properties a fixed dropdown of account
''' filter fields.
''' </summary>
Public MustInherit Class gbLocalConfiguration

  Public Const FileExt = ".lfc"

  Public Enum AfterSaveTaskEnum

    DoNothing = 1
    CloseForm = 2
    NewForm = 3
    PrintThenCloseForm = 4
    PrintPreview = 5
    PrintThenNew = 6

  End Enum
  Public Enum AfterSaveMasterTaskEnum
    DoNothing = 1
    CloseForm = 2
    NewForm = 3
  End Enum
  Enum YesNoEnum
    Yes = 1
    No = 2
  End Enum

  Public Shared Function Factory(Of T As New)() As T
    Return New T
  End Function

  Event ResetConfiguration()

  <Xml.Serialization.XmlIgnore()>
  <ComponentModel.Browsable(False)>
  Public Property EditMode As Boolean = False

  Private _Reset As YesNoEnum = YesNoEnum.No

  <Xml.Serialization.XmlIgnore()>
  <ComponentModel.Category("Reset")>
  <ComponentModel.DisplayName("Reset Settting")>
  <ComponentModel.Description("Select Yes to reset configuration.")>
  Public Property Reset As YesNoEnum
    Get
      ' The getter always returns No, so the grid never shows a pending reset and picking Yes
      ' again prompts again.
      Return YesNoEnum.No
    End Get
    Set(value As YesNoEnum)
      If value = YesNoEnum.Yes Then
        If MsgBox("Are you sure to reset config?", MsgBoxStyle.YesNo) = DialogResult.Yes Then
          RaiseEvent ResetConfiguration()
        End If

      End If
    End Set
  End Property

  Public Overridable Sub ResetConfig() Handles Me.ResetConfiguration

  End Sub

  <Xml.Serialization.XmlElement(ElementName:="GUID")>
  <ComponentModel.Browsable(False)>
  Public Property FormGUID As String

  <Xml.Serialization.XmlElement(ElementName:="FormName")>
  <ComponentModel.Browsable(False)>
  Public Property FormName As String

  <Xml.Serialization.XmlElement(ElementName:="ConfigFileVersion")>
  <ComponentModel.Browsable(False)>
  Public Property ConfigFileVersion As String

  Public Shared Sub Save(ByVal Path As String, ByVal GUID As String, ByRef Cfg As gbLocalConfiguration)

    Using sw As New IO.StreamWriter(Path & "\" & GUID & FileExt)
    ' Using Cfg.GetType() instead of the base type lets properties declared in derived classes be
    ' written.
    Dim sSerial As New Xml.Serialization.XmlSerializer(Cfg.GetType())
    sSerial.Serialize(sw, Cfg)

    End Using

  End Sub

  Public Shared Function LoadFromFile(ByVal Path As String, ByVal GUID As String, ByVal T As Type) As Object
    ' When no file exists for this GUID the result is Nothing, so callers must check for it before
    ' casting to T.
    If IO.File.Exists(Path & "\" & GUID & FileExt) Then
      Using sr As New IO.StreamReader(Path & "\" & GUID & FileExt)
      Dim Cfg As Object = Activator.CreateInstance(T)
      Dim sSerial As New Xml.Serialization.XmlSerializer(T)

      Cfg = sSerial.Deserialize(sr)
      Return Cfg
      End Using
    Else
      Return Nothing
    End If

  End Function

  Public Function CheckFormCompablity(ByVal Path As String, ByVal Uid As String) As Boolean
    Dim sReport As New Stimulsoft.Report.StiReport
    Try

      sReport.Load(Path)
      sReport.Compile()

      ' Only an exact match between the report's "FormGuid" item and Uid counts as compatible.
      Dim FormGUID As Boolean = IIf(sReport.Item("FormGuid") = Uid, True, False)
      If Not FormGUID Then
        MsgBox("Report is not compatible to this form!")
      End If

      Return FormGUID

    Catch ex As Exception
      MsgBox("Invalid file selected")
      Return False
    Finally
      sReport.Dispose()
    End Try

  End Function
End Class
Public Class AccountFilterOptions
  Inherits ComponentModel.StringConverter

  ''' <summary>
  ''' Returning True makes the property grid offer the standard values as a dropdown list.
  ''' </summary>
  Public Overrides Function GetStandardValuesSupported(context As System.ComponentModel.ITypeDescriptorContext) As Boolean
    Return True
  End Function

  Public Overrides Function GetStandardValues(context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection

    ' s(4) declares five elements, indices 0 through 4.
    Dim s(4) As String
    s(0) = "title"
    s(1) = "code"
    s(2) = "mobile"
    s(3) = "email"
    s(4) = "company"

    Return New System.ComponentModel.TypeConverter.StandardValuesCollection(s)
  End Function

End Class
