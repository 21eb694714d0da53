' The proxy method that uiMstEmployee.DetailRows.vb calls, in the generated form of its sibling uiMstEmployee_OpenRow* methods.
Option Strict Off
Option Explicit On

Namespace wsHRMS
    Partial Public Class wsHRMS02

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployee_OpenRowrekening", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function uiMstEmployee_OpenRowrekening(ByRef dataset As System.Data.DataSet, ByVal employee_id As String) As Boolean
            ' The array holds dataset and employee_id in the order of the method's parameters, and
            ' the first argument names the operation, matching the last part of the SOAP action
            ' above.
            Dim results() As Object = Me.Invoke("uiMstEmployee_OpenRowrekening", New Object() {dataset, employee_id})
            ' Overwrites the caller's dataset variable with the DataSet that came back, so the
            ' caller sees the returned object, not the one it passed in.
            dataset = CType(results(1),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
    End Class
End Namespace
