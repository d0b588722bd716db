''' <summary>
''' Holds one numbering master record that is filled from a data row and written back through
''' gbDatabase. PrvKey serves as a counter that is advanced by one before each log update.
''' </summary>
Public Class MasterSetup
    Public Property PkID As Integer
    Public Property MasterCode As Integer
    Public Property Title As String
    Public Property Prefix As String
    Public Property Sufix As String
    Public Property StartNum As Long
    Public Property FiledWidth As Integer
    Public Property isActive As gbData.Common.Common.YesNoEnum
    Public Property PrvKey As Long
    ''' <summary>
    ''' Title is not read here, so it keeps whatever value it had before.
    ''' </summary>
    Public Sub Fill(ByVal r As DataRow)
        PkID = r("PkID")
        MasterCode = r("MasterCode")
        Prefix = r("Prefix")
        Sufix = r("Sufix")
        StartNum = r("StartNum")
        FiledWidth = r("FiledWidth")
        isActive = r("isActive")
        PrvKey = r("PrvKey")
    End Sub

    Public Sub UpdateToDB(ByRef DB As gbData.gbDatabase, Optional ByVal ResetNumbring As Boolean = False)
        DB.mastersetupUpdateByID(Me, ResetNumbring)
    End Sub
    Public Sub UpdatePrvKey(ByRef DB As gbData.gbDatabase)
        ' PrvKey is incremented before the call so the log update receives the new value, so 41
        ' becomes 42.
        PrvKey = PrvKey + 1
        DB.MasterLogUpdateByMasterID(Me)
    End Sub
End Class
