''' <summary>
''' The worker type clsDataFiller keeps a field of; this part starts no such worker.
''' </summary>
Public Class clsThread
End Class
