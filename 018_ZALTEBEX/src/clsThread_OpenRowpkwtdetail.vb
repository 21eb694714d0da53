''' <summary>
''' The thread class uiTrnpkwt declares for opening a record; the screen never creates one, so it
''' has no members.
''' </summary>
Public Class clsThread_OpenRowpkwtdetail
End Class
