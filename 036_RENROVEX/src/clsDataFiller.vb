''' <summary>
''' The receiver clsThread hands its filled dataset back to. The part fills its tables through
''' uiBase's helpers; this class holds only what clsThread calls.
''' </summary>
Public Class clsDataFiller
    Private mdataset As DataSet
    Private worker As Boolean = True
    Private finish As Boolean = False

    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub
End Class
