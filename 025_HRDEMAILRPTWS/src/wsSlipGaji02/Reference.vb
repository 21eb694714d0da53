Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace wsSlipGaji02

    ''' <summary>
    ''' SOAP client of the payslip report service, with the methods that uiRptSlipGajiJt's workers
    ''' call. The callers set Url.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     WebServiceBindingAttribute(Name:="wsSlipGaji02Soap", [Namespace]:="http://tempuri.org/")> _
    Public Class wsSlipGaji02
        Inherits SoapHttpClientProtocol

        ''' <summary>
        ''' This attribute sets the SOAPAction and the wrapper elements, and Wrapped style sends
        ''' each parameter as an element named after it, so renaming a parameter changes the
        ''' request.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportSlipGaji", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function RetrieveReportSlipGaji(ByRef dataset As DataSet, ByVal criteria As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Invoke sends the array in parameter order, and the incoming dataset travels with the
            ' request.
            Dim results() As Object = Me.Invoke("RetrieveReportSlipGaji", New Object() {dataset, criteria, tahun, bulan, username, usernameweb, user_password})
            ' results(0) holds the return value and results(1) the ByRef out value, so the
            ' caller's DataSet variable is replaced by the returned one, not filled in place.
            dataset = CType(results(1), DataSet)
            ' The workers ignore this Boolean and only hand their updated ds to the screen.
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Same message shape as RetrieveReportSlipGaji; only the operation name and SOAPAction
        ''' differ.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportSlipGajipdf", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function RetrieveReportSlipGajipdf(ByRef dataset As DataSet, ByVal criteria As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            Dim results() As Object = Me.Invoke("RetrieveReportSlipGajipdf", New Object() {dataset, criteria, tahun, bulan, username, usernameweb, user_password})
            ' The pdf worker's ds field now refers to the DataSet the service returned.
            dataset = CType(results(1), DataSet)
            Return CType(results(0), Boolean)
        End Function

        <SoapDocumentMethodAttribute("http://tempuri.org/RetrieveReportSlipGajiemail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function RetrieveReportSlipGajiemail(ByRef dataset As DataSet, ByVal criteria As String, ByVal tahun As Integer, ByVal bulan As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The e-mail worker passes its login name as both username and usernameweb.
            Dim results() As Object = Me.Invoke("RetrieveReportSlipGajiemail", New Object() {dataset, criteria, tahun, bulan, username, usernameweb, user_password})
            dataset = CType(results(1), DataSet)
            ' A SOAP fault makes Invoke throw instead of returning, which reaches the worker's
            ' Catch.
            Return CType(results(0), Boolean)
        End Function
    End Class

End Namespace
