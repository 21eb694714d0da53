''' <summary>
''' The type of uiMstEmpUpdate's objThreadClass field: the screen opens its rows directly, so
''' nothing creates it and it has no members.
''' </summary>
Public Class clsThread_OpenRowEmpUpdate
End Class
