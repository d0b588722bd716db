''' <summary>
''' Operations a voucher form provides: configuration, binding, add/edit through a ChildLinker,
''' save, print, delete, cancel.
''' </summary>
Public Interface IVoucherForm
    Sub GetLocalConfig()
    Sub BindControls()
    Sub Edit(ByRef C As ChildLinker)


    Sub Add(ByRef C As ChildLinker)
    Sub AfterSaveTask()
    Sub Save()
    Sub Print(Optional WithPreview As Boolean = True)
    Sub Delete()
    Sub Configure()
    Sub Cancel()


End Interface
