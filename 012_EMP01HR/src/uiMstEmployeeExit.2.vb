Partial Public Class uiMstEmployeeExit

    Public Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Public Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormBeforeNewEventHandler()
    Public Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)

    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub
End Class
