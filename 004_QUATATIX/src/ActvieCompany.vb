''' <summary>
''' Groups the open database, first and active financial years, company, user, setups, configuration
''' and log into one value.
''' </summary>
Public Structure ActvieCompany
    Public Database As gbData.gbDatabase
    Public FirstFY As FinancialYear
    Public ActiveFY As FinancialYear
    Public Company As company
    Public User As user
    Public MasterSetup As MasterSetupBL
    Public PrintSetup As PrintSetup
    Public SysConfig As SysConfigBL
    Public log As gbLog
End Structure
