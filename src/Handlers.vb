''' <summary>
''' Declares two private parameterless Sub delegate types that only code inside this module can use.
''' </summary>
Friend Module Handlers
    Private Delegate Sub RefreshHandler()
    Private Delegate Sub CloseHandler()

End Module
