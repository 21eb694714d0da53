Option Strict Off
Option Explicit On

Namespace wsDalvoRio

    ' The one completion delegate and result of wsDalvoRio's async calls that the shared
    ' Delegates.vb/EventArgs.vb (linked from 003 and 017) lack: results(0) is the call's Boolean.
    Public Delegate Sub uiMstUpload_SavecutiCompletedEventHandler(ByVal sender As Object, ByVal e As uiMstUpload_SavecutiCompletedEventArgs)

    Public Class uiMstUpload_SavecutiCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

End Namespace
