Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsHRMS

    ''' <summary>
    ''' SOAP client for the wsHRMS service: the blocking uiMstRecruitment_* operations the
    ''' uiMstRecruitment screen calls. Url starts from the part's settings.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsHRMSSoap", [Namespace]:="http://tempuri.org/")> _
    Public Class wsHRMS
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Url is filled from the REC01HR setting REC01HR_wsHRMS_wsHRMS at construction. Since Url
        ''' is a public property, a caller can point an instance at another address before calling
        ''' it.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.Url = Global.REC01HR.My.MySettings.Default.REC01HR_wsHRMS_wsHRMS
        End Sub

        ''' <summary>
        ''' The action URI and the request and response namespaces must match the service
        ''' description. With Literal use and Wrapped style, the parameters travel as child elements
        ''' of an element named after the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRecruitment_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstRecruitment_Save(ByRef objdst As System.Data.DataSet, ByVal Recruitment_id As String, ByVal username As String) As Boolean
            ' Invoke blocks until the reply arrives. Its array holds the return value first, then
            ' each ByRef parameter in order. A SOAP fault or transport failure comes back as an
            ' exception, not as False.
            Dim results() As Object = Me.Invoke("uiMstRecruitment_Save", New Object() {objdst, Recruitment_id, username})
            ' objdst is replaced by the DataSet the service sends back, so after the call the
            ' caller's variable refers to that returned set, not the one it sent.
            objdst = CType(results(1), System.Data.DataSet)
            ' With Option Strict Off, CType converts the reply objects at run time, so a reply of
            ' the wrong type fails here rather than at compile time.
            Return CType(results(0), Boolean)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRecruitment_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstRecruitment_DeleteRow(ByVal Recruitment_id As String) As Boolean
            ' The string passed to Invoke must equal this method's name, since the client looks up
            ' the method's SOAP attributes by it. DeleteRow has no ByRef parameter, so the reply
            ' holds only the Boolean at index 0.
            Dim results() As Object = Me.Invoke("uiMstRecruitment_DeleteRow", New Object() {Recruitment_id})
            Return CType(results(0), Boolean)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRecruitment_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstRecruitment_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Recruitment_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The five arguments go in this order, which must match the service's parameter order;
            ' results(1) is the DataSet sent back in place of the one passed in.
            Dim results() As Object = Me.Invoke("uiMstRecruitment_OpenRowHeader", New Object() {dataset, Recruitment_id, username, usernameweb, user_password})
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRecruitment_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstRecruitment_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Recruitment_id As String) As Boolean
            ' The detail operations from here on share one shape: the caller's DataSet goes out
            ' with the record id, is swapped for the reply's DataSet at index 1, and the Boolean
            ' at index 0 is returned.
            Dim results() As Object = Me.Invoke("uiMstRecruitment_OpenRowDetil", New Object() {dataset, Recruitment_id})
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRecruitment_OpenRowTrainingExp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstRecruitment_OpenRowTrainingExp(ByRef dataset As System.Data.DataSet, ByVal Recruitment_id As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstRecruitment_OpenRowTrainingExp", New Object() {dataset, Recruitment_id})
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRecruitment_OpenRowFamily", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstRecruitment_OpenRowFamily(ByRef dataset As System.Data.DataSet, ByVal Recruitment_id As String) As Boolean
            ' As with every operation here, the action URI in the attribute and the name given to
            ' Invoke both have to name this same operation.
            Dim results() As Object = Me.Invoke("uiMstRecruitment_OpenRowFamily", New Object() {dataset, Recruitment_id})
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRecruitment_OpenRowWorkExp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstRecruitment_OpenRowWorkExp(ByRef dataset As System.Data.DataSet, ByVal Recruitment_id As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstRecruitment_OpenRowWorkExp", New Object() {dataset, Recruitment_id})
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRecruitment_OpenRowRelation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstRecruitment_OpenRowRelation(ByRef dataset As System.Data.DataSet, ByVal Recruitment_id As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstRecruitment_OpenRowRelation", New Object() {dataset, Recruitment_id})
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function
    End Class
End Namespace
