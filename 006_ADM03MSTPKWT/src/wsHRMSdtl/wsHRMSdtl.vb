Option Strict Off
Option Explicit On

Namespace wsHRMSdtl

    ''' <summary>
    ''' SOAP client for the wsHRMSdtl service: the blocking operations the part's master screens and
    ''' their clsThread_OpenRow classes call (signatures as in the wsHRMS02 proxy). Url starts from
    ''' the part's settings.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsHRMSdtlSoap", [Namespace]:="http://tempuri.org/")> _
    Public Class wsHRMSdtl
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Construction sets only the endpoint. Timeout, credentials and proxy keep the base class
        ''' defaults, so any other tuning must be done on the instance after New returns and before
        ''' the first call.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            ' The endpoint is read from the application settings each time an instance is built.
            ' Changing the setting affects only instances created later, while assigning Url on an
            ' existing instance redirects only that instance's later calls.
            Me.Url = Global.ADM03MSTPKWT.My.MySettings.Default.ADM03MSTPKWT_wsHRMSdtl_wsHRMSdtl
        End Sub

        ''' <summary>
        ''' The SOAPAction string, the request and response namespace, and the Literal/Wrapped style
        ''' together fix the XML. That XML is one element named after the operation, with one child
        ''' per parameter named after it. Renaming AbsencePeriod_id therefore changes the element
        ''' name the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAbsencePeriod_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstAbsencePeriod_DeleteRow(ByVal AbsencePeriod_id As String) As Boolean
            ' Invoke blocks the calling thread until the reply arrives or the Timeout property
            ' expires. The first argument must equal this method's own name, because the base
            ' class looks up this method's SOAP attribute by that name before it serializes the
            ' one-element argument array.
            Dim results() As Object = Me.Invoke("uiMstAbsencePeriod_DeleteRow", New Object() {AbsencePeriod_id})
            ' A delete reply carries only the return value, so the Boolean is at index 0. A SOAP
            ' fault or a transport failure surfaces as an exception from Invoke, and this line is
            ' never reached. False is therefore the service's own answer, not a failed call.
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' The id travels as an Integer here, while Save and DeleteRow for the same entity take it
        ''' as a String. A caller holding text must convert it, and under Option Strict Off a
        ''' non-numeric string raises InvalidCastException before any request is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAbsencePeriod_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstAbsencePeriod_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal AbsencePeriod_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The DataSet passed in is serialized into the request along with the id and the three
            ' credential values. The array order must follow the parameter declaration order,
            ' because the base class pairs each value with the parameter in the same position.
            Dim results() As Object = Me.Invoke("uiMstAbsencePeriod_OpenRowHeader", New Object() {dataset, AbsencePeriod_id, username, usernameweb, user_password})
            ' The reply lists the return value first and then each ByRef parameter in declaration
            ' order, so the returned DataSet is at index 1. This assignment replaces the caller's
            ' variable with that object, so other references to the DataSet passed in still see
            ' its old contents.
            dataset = CType(results(1), System.Data.DataSet)
            ' Example: with AbsencePeriod_id 7 the request carries {dataset, 7, username,
            ' usernameweb, user_password}. A reply of {True, ds2} leaves the caller's variable on
            ' ds2 and returns True. If Invoke throws, neither step runs and the variable keeps the
            ' DataSet that was passed.
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Save sends the edited DataSet, the id as text and one username, with no usernameweb or
        ''' password, and takes a DataSet back through the same ByRef argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAbsencePeriod_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstAbsencePeriod_Save(ByRef objdst As System.Data.DataSet, ByVal AbsencePeriod_id As String, ByVal username As String) As Boolean
            ' The three values must stay in the order objdst, AbsencePeriod_id, username to line
            ' up with the declared parameters of the wrapped request.
            Dim results() As Object = Me.Invoke("uiMstAbsencePeriod_Save", New Object() {objdst, AbsencePeriod_id, username})
            ' Whatever DataSet the service returns replaces the caller's. Changes made on the
            ' service side reach the caller only through this reassignment, and the object passed
            ' in is not updated in place.
            objdst = CType(results(1), System.Data.DataSet)
            ' The Boolean is read only after the DataSet has been assigned, so a failed cast here
            ' still leaves the caller holding the returned DataSet.
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Allowance delete follows the same single-argument shape as the other deletes, with the
        ''' id sent as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAllowance_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstAllowance_DeleteRow(ByVal allowance_id As String) As Boolean
            ' Only the allowance id is sent. No user name or password accompanies a delete, unlike
            ' the header reads.
            Dim results() As Object = Me.Invoke("uiMstAllowance_DeleteRow", New Object() {allowance_id})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' As with absence periods, the allowance id is an Integer for the header read but a String
        ''' for Save and DeleteRow, so callers convert between the two forms.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAllowance_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstAllowance_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal allowance_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The argument array pairs the DataSet, the integer id and the three credential
            ' strings positionally with the declared parameters.
            Dim results() As Object = Me.Invoke("uiMstAllowance_OpenRowHeader", New Object() {dataset, allowance_id, username, usernameweb, user_password})
            ' Index 1 is the returned DataSet, because dataset is the only ByRef parameter and the
            ' return value occupies index 0.
            dataset = CType(results(1), System.Data.DataSet)
            ' The Boolean comes from the service's reply. An exception from Invoke skips both this
            ' line and the DataSet assignment above.
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Allowance save takes the id as text, matching DeleteRow rather than the integer header
        ''' read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstAllowance_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstAllowance_Save(ByRef objdst As System.Data.DataSet, ByVal allowance_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstAllowance_Save", New Object() {objdst, allowance_id, username})
            ' The caller's objdst now refers to the DataSet deserialized from the reply, not to
            ' the one that was sent.
            objdst = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Area delete sends the area id as text in a one-element request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstArea_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstArea_DeleteRow(ByVal area_id As String) As Boolean
            ' The operation name string here and in the attribute must match the service's
            ' operation exactly, including case, because XML element names are case-sensitive.
            Dim results() As Object = Me.Invoke("uiMstArea_DeleteRow", New Object() {area_id})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Area header read takes an Integer id, unlike the text ids used by the area Save and
        ''' DeleteRow.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstArea_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstArea_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal area_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Example: area_id 5 with credentials "u", "w" and "p" builds {dataset, 5, "u", "w",
            ' "p"}, which the base class serializes in that order.
            Dim results() As Object = Me.Invoke("uiMstArea_OpenRowHeader", New Object() {dataset, area_id, username, usernameweb, user_password})
            ' The DataSet from the reply replaces the one passed in, so a caller that bound
            ' controls to the old object must rebind to see the new data.
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Area save follows the three-argument Save shape: DataSet, id as text, user name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstArea_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstArea_Save(ByRef objdst As System.Data.DataSet, ByVal area_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstArea_Save", New Object() {objdst, area_id, username})
            ' Reassignment of objdst is what hands the service's result back to the caller, since
            ' ByRef on the client does not share the object with the server.
            objdst = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Departement delete takes the id as text, like every delete in this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstDepartement_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstDepartement_DeleteRow(ByVal Departement_id As String) As Boolean
            ' A single-element array carries the departement id, and index 0 of the reply is its
            ' Boolean result.
            Dim results() As Object = Me.Invoke("uiMstDepartement_DeleteRow", New Object() {Departement_id})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' The detail read sends just the DataSet and the departement id, with no user name or
        ''' password, unlike the header read below that carries three credential strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstDepartement_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstDepartement_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal departement_id As String) As Boolean
            ' Two-element request: the DataSet first, then the id, matching the two declared
            ' parameters.
            Dim results() As Object = Me.Invoke("uiMstDepartement_OpenRowDetil", New Object() {dataset, departement_id})
            ' The detail DataSet returned at index 1 replaces the caller's variable.
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Departement header read keeps the id as a String, so it matches the departement detail,
        ''' Save and DeleteRow calls without conversion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstDepartement_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstDepartement_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal departement_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The five values map positionally onto dataset, departement_id, username, usernameweb
            ' and user_password.
            Dim results() As Object = Me.Invoke("uiMstDepartement_OpenRowHeader", New Object() {dataset, departement_id, username, usernameweb, user_password})
            dataset = CType(results(1), System.Data.DataSet)
            ' The return value is read last. A reply whose first element cannot convert to Boolean
            ' throws here, after the DataSet has already been replaced.
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Departement save sends the DataSet, the id as text and the user name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstDepartement_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstDepartement_Save(ByRef objdst As System.Data.DataSet, ByVal Departement_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstDepartement_Save", New Object() {objdst, Departement_id, username})
            ' The caller receives the service's DataSet through objdst, so the one passed in
            ' should not be relied on after the call.
            objdst = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Division delete sends the division id as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstDivision_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstDivision_DeleteRow(ByVal Division_id As String) As Boolean
            ' The request holds only the id. The reply's first element is the Boolean result.
            Dim results() As Object = Me.Invoke("uiMstDivision_DeleteRow", New Object() {Division_id})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Division detail read, like the departement one, sends only the DataSet and a text id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstDivision_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstDivision_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Division_id As String) As Boolean
            ' The DataSet and Division_id are sent in declaration order.
            Dim results() As Object = Me.Invoke("uiMstDivision_OpenRowDetil", New Object() {dataset, Division_id})
            ' Index 1 holds the returned detail DataSet, which replaces the caller's variable.
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Division uses a text id for header, detail, save and delete alike, so one id value works
        ''' for every call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstDivision_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstDivision_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Division_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The credential strings follow the id in the request, in the same order as the
            ' declared parameters.
            Dim results() As Object = Me.Invoke("uiMstDivision_OpenRowHeader", New Object() {dataset, Division_id, username, usernameweb, user_password})
            ' Reassignment happens before the Boolean is read, so the caller sees the returned
            ' DataSet even when the result is False.
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Division save follows the common three-argument Save shape.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstDivision_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstDivision_Save(ByRef objdst As System.Data.DataSet, ByVal Division_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstDivision_Save", New Object() {objdst, Division_id, username})
            ' objdst now points at the service's returned DataSet.
            objdst = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Employee type delete sends the id as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeType_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstEmployeeType_DeleteRow(ByVal EmployeeType_id As String) As Boolean
            ' The single-element request and Boolean reply follow the same shape as the other
            ' deletes.
            Dim results() As Object = Me.Invoke("uiMstEmployeeType_DeleteRow", New Object() {EmployeeType_id})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Employee type detail read sends only the DataSet and the text id, with no credentials.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeType_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstEmployeeType_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal EmployeeType_id As String) As Boolean
            ' The two arguments are paired positionally with dataset and EmployeeType_id.
            Dim results() As Object = Me.Invoke("uiMstEmployeeType_OpenRowDetil", New Object() {dataset, EmployeeType_id})
            ' The detail DataSet returned at index 1 replaces the caller's.
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' The employee type header read keeps the id as a String, in line with the detail, save
        ''' and delete calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeType_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstEmployeeType_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal EmployeeType_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Five values are sent in order: DataSet, id, username, usernameweb, user_password.
            Dim results() As Object = Me.Invoke("uiMstEmployeeType_OpenRowHeader", New Object() {dataset, EmployeeType_id, username, usernameweb, user_password})
            ' The caller's dataset variable is overwritten with the reply's DataSet.
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Employee type save sends the DataSet, the id as text and the user name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeeType_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstEmployeeType_Save(ByRef objdst As System.Data.DataSet, ByVal EmployeeType_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstEmployeeType_Save", New Object() {objdst, EmployeeType_id, username})
            ' The returned DataSet replaces objdst, so edits made on the service side reach the
            ' caller here.
            objdst = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' The operation name is spelled uiMstEmployeepkwt_Save, with a lowercase p. The header
        ''' read further down uses uiMstEmployeePkwt_OpenRowHeader. Each string has to match its
        ''' service operation exactly, because XML element names are case-sensitive.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeepkwt_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstEmployeepkwt_Save(ByRef objdst As System.Data.DataSet, ByVal id As String, ByVal username As String) As Boolean
            ' The id parameter is named plainly id, so the request element is named id rather than
            ' an entity-prefixed name.
            Dim results() As Object = Me.Invoke("uiMstEmployeepkwt_Save", New Object() {objdst, id, username})
            ' The caller receives the service's DataSet through objdst after the save.
            objdst = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Grade delete sends the id as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGrade_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstGrade_DeleteRow(ByVal Grade_id As String) As Boolean
            ' One-element request, with the Boolean result at index 0 of the reply.
            Dim results() As Object = Me.Invoke("uiMstGrade_DeleteRow", New Object() {Grade_id})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Grade detail read sends only the DataSet and the text id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGrade_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstGrade_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Grade_id As String) As Boolean
            ' The DataSet and Grade_id are sent positionally.
            Dim results() As Object = Me.Invoke("uiMstGrade_OpenRowDetil", New Object() {dataset, Grade_id})
            ' Index 1 of the reply replaces the caller's dataset.
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' The grade header read uses a String id, matching the grade detail, save and delete
        ''' calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGrade_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstGrade_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Grade_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Five values in declaration order, with the id before the three credential strings.
            Dim results() As Object = Me.Invoke("uiMstGrade_OpenRowHeader", New Object() {dataset, Grade_id, username, usernameweb, user_password})
            ' The caller's variable now refers to the returned DataSet.
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Grade save follows the common DataSet, text id and user name shape.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstGrade_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstGrade_Save(ByRef objdst As System.Data.DataSet, ByVal Grade_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstGrade_Save", New Object() {objdst, Grade_id, username})
            ' objdst is replaced by the service's DataSet.
            objdst = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Location delete sends the id as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstLocation_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstLocation_DeleteRow(ByVal Location_id As String) As Boolean
            ' The request carries only the location id.
            Dim results() As Object = Me.Invoke("uiMstLocation_DeleteRow", New Object() {Location_id})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' The location header read takes an Integer id, while location Save and DeleteRow take
        ''' text, so callers convert between the two.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstLocation_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstLocation_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Location_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Under Option Strict Off a String passed for Location_id is converted at the call
            ' site, and non-numeric text throws before this line runs.
            Dim results() As Object = Me.Invoke("uiMstLocation_OpenRowHeader", New Object() {dataset, Location_id, username, usernameweb, user_password})
            ' The returned DataSet at index 1 replaces the caller's.
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Location save sends the DataSet, the id as text and the user name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstLocation_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstLocation_Save(ByRef objdst As System.Data.DataSet, ByVal Location_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstLocation_Save", New Object() {objdst, Location_id, username})
            ' The service's DataSet replaces objdst.
            objdst = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Overtime delete sends the id as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstOvertime_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstOvertime_DeleteRow(ByVal Overtime_id As String) As Boolean
            ' One-element request, Boolean reply.
            Dim results() As Object = Me.Invoke("uiMstOvertime_DeleteRow", New Object() {Overtime_id})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Overtime detail read is the only detail read here that takes an Integer id. It sends no
        ''' credentials.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstOvertime_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstOvertime_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal Overtime_id As Integer) As Boolean
            ' The DataSet and the integer Overtime_id are sent in declaration order.
            Dim results() As Object = Me.Invoke("uiMstOvertime_OpenRowDetil", New Object() {dataset, Overtime_id})
            ' The returned detail DataSet replaces the caller's variable.
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' The overtime header read also takes an Integer id, while overtime Save and DeleteRow
        ''' take text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstOvertime_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstOvertime_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Overtime_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Five values in order, with the integer id second.
            Dim results() As Object = Me.Invoke("uiMstOvertime_OpenRowHeader", New Object() {dataset, Overtime_id, username, usernameweb, user_password})
            ' The caller's dataset is overwritten with the reply's DataSet.
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Overtime save takes the id as text, unlike the overtime header and detail reads.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstOvertime_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstOvertime_Save(ByRef objdst As System.Data.DataSet, ByVal Overtime_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstOvertime_Save", New Object() {objdst, Overtime_id, username})
            ' objdst is replaced by the returned DataSet.
            objdst = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' PKP delete sends the id as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstPKP_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstPKP_DeleteRow(ByVal PKP_id As String) As Boolean
            ' The single PKP_id value forms the whole request.
            Dim results() As Object = Me.Invoke("uiMstPKP_DeleteRow", New Object() {PKP_id})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' The PKP header read takes an Integer id. PKP Save and DeleteRow take text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstPKP_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstPKP_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal PKP_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' DataSet, integer id and three credential strings are sent positionally.
            Dim results() As Object = Me.Invoke("uiMstPKP_OpenRowHeader", New Object() {dataset, PKP_id, username, usernameweb, user_password})
            ' Index 1 of the reply becomes the caller's DataSet.
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' PKP save follows the DataSet, text id and user name shape.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstPKP_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstPKP_Save(ByRef objdst As System.Data.DataSet, ByVal PKP_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstPKP_Save", New Object() {objdst, PKP_id, username})
            ' The caller gets the service's DataSet back through objdst.
            objdst = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' PTKP delete sends the id as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstPTKP_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstPTKP_DeleteRow(ByVal PTKP_id As String) As Boolean
            ' One-element request carrying PTKP_id.
            Dim results() As Object = Me.Invoke("uiMstPTKP_DeleteRow", New Object() {PTKP_id})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Unlike PKP, the PTKP header read takes a String id, so it matches the PTKP Save and
        ''' DeleteRow calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstPTKP_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstPTKP_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal PTKP_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Five values are sent in declaration order.
            Dim results() As Object = Me.Invoke("uiMstPTKP_OpenRowHeader", New Object() {dataset, PTKP_id, username, usernameweb, user_password})
            ' The caller's variable now holds the returned DataSet.
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' PTKP save sends the DataSet, the text id and the user name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstPTKP_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstPTKP_Save(ByRef objdst As System.Data.DataSet, ByVal PTKP_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstPTKP_Save", New Object() {objdst, PTKP_id, username})
            ' objdst is replaced by the service's reply DataSet.
            objdst = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' This delete's parameter is named plainly id, so the request element is named id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstPkwt_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstPkwt_DeleteRow(ByVal id As String) As Boolean
            ' Only the id is sent. The Boolean at index 0 is the whole answer.
            Dim results() As Object = Me.Invoke("uiMstPkwt_DeleteRow", New Object() {id})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Race delete sends the id as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRace_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstRace_DeleteRow(ByVal Race_id As String) As Boolean
            ' One-element request, Boolean reply.
            Dim results() As Object = Me.Invoke("uiMstRace_DeleteRow", New Object() {Race_id})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' The race header read takes an Integer id, while race Save and DeleteRow take text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRace_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstRace_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Race_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' DataSet, integer id and credential strings are sent in declaration order.
            Dim results() As Object = Me.Invoke("uiMstRace_OpenRowHeader", New Object() {dataset, Race_id, username, usernameweb, user_password})
            ' The caller's dataset is replaced by the reply's DataSet.
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Race save follows the common three-argument shape.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstRace_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstRace_Save(ByRef objdst As System.Data.DataSet, ByVal Race_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstRace_Save", New Object() {objdst, Race_id, username})
            ' objdst now refers to the returned DataSet.
            objdst = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Salary period delete sends the id as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstSalaryPeriod_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstSalaryPeriod_DeleteRow(ByVal SalaryPeriod_id As String) As Boolean
            ' The single SalaryPeriod_id value forms the request.
            Dim results() As Object = Me.Invoke("uiMstSalaryPeriod_DeleteRow", New Object() {SalaryPeriod_id})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' The salary period header read takes an Integer id. Save and DeleteRow take text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstSalaryPeriod_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstSalaryPeriod_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal SalaryPeriod_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Five values, with the integer id second.
            Dim results() As Object = Me.Invoke("uiMstSalaryPeriod_OpenRowHeader", New Object() {dataset, SalaryPeriod_id, username, usernameweb, user_password})
            ' Index 1 of the reply replaces the caller's DataSet.
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Salary period save sends the DataSet, the text id and the user name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstSalaryPeriod_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstSalaryPeriod_Save(ByRef objdst As System.Data.DataSet, ByVal SalaryPeriod_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstSalaryPeriod_Save", New Object() {objdst, SalaryPeriod_id, username})
            ' The service's DataSet replaces objdst.
            objdst = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Shift delete sends the id as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstShift_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstShift_DeleteRow(ByVal Shift_id As String) As Boolean
            ' One-element request, Boolean reply.
            Dim results() As Object = Me.Invoke("uiMstShift_DeleteRow", New Object() {Shift_id})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' The shift header read keeps the id as a String, so it matches the shift save and delete
        ''' calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstShift_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstShift_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal Shift_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Five values in declaration order.
            Dim results() As Object = Me.Invoke("uiMstShift_OpenRowHeader", New Object() {dataset, Shift_id, username, usernameweb, user_password})
            ' The caller's variable receives the returned DataSet.
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Shift save follows the DataSet, text id and user name shape.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstShift_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstShift_Save(ByRef objdst As System.Data.DataSet, ByVal Shift_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstShift_Save", New Object() {objdst, Shift_id, username})
            ' objdst is replaced by the reply's DataSet.
            objdst = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' THR delete sends the id as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstTHR_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstTHR_DeleteRow(ByVal THR_id As String) As Boolean
            ' The single THR_id value forms the request.
            Dim results() As Object = Me.Invoke("uiMstTHR_DeleteRow", New Object() {THR_id})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' The THR header read takes an Integer id, while THR Save and DeleteRow take text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstTHR_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstTHR_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal THR_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' DataSet, integer id and the three credential strings are sent positionally.
            Dim results() As Object = Me.Invoke("uiMstTHR_OpenRowHeader", New Object() {dataset, THR_id, username, usernameweb, user_password})
            ' The returned DataSet at index 1 replaces the caller's.
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' THR save sends the DataSet, the text id and the user name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstTHR_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstTHR_Save(ByRef objdst As System.Data.DataSet, ByVal THR_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstTHR_Save", New Object() {objdst, THR_id, username})
            ' The caller gets the service's DataSet through objdst.
            objdst = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Training type delete sends the id as text. The training type header read appears further
        ''' down and takes an Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstTrainingType_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstTrainingType_DeleteRow(ByVal trainingtype_id As String) As Boolean
            ' One-element request carrying trainingtype_id.
            Dim results() As Object = Me.Invoke("uiMstTrainingType_DeleteRow", New Object() {trainingtype_id})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Training type save follows the common three-argument shape with a text id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstTrainingType_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstTrainingType_Save(ByRef objdst As System.Data.DataSet, ByVal trainingtype_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstTrainingType_Save", New Object() {objdst, trainingtype_id, username})
            ' objdst is replaced by the returned DataSet.
            objdst = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' UMR delete sends the id as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUMR_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstUMR_DeleteRow(ByVal UMR_id As String) As Boolean
            ' One-element request, Boolean reply.
            Dim results() As Object = Me.Invoke("uiMstUMR_DeleteRow", New Object() {UMR_id})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' The UMR header read takes an Integer id. UMR Save and DeleteRow take text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUMR_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstUMR_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal UMR_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Five values in declaration order, with the integer id second.
            Dim results() As Object = Me.Invoke("uiMstUMR_OpenRowHeader", New Object() {dataset, UMR_id, username, usernameweb, user_password})
            ' The caller's dataset is overwritten with the reply's DataSet.
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' UMR save sends the DataSet, the text id and the user name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstUMR_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstUMR_Save(ByRef objdst As System.Data.DataSet, ByVal UMR_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstUMR_Save", New Object() {objdst, UMR_id, username})
            ' The service's DataSet replaces objdst.
            objdst = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Place of birth delete sends the id as text, under an operation name written in lowercase
        ''' after the uiMst prefix. That spelling must match the service exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstplaceofbirth_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstplaceofbirth_DeleteRow(ByVal placeofbirth_id As String) As Boolean
            ' The single placeofbirth_id value forms the request.
            Dim results() As Object = Me.Invoke("uiMstplaceofbirth_DeleteRow", New Object() {placeofbirth_id})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' The place of birth header read uses a String id, matching its save and delete calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstplaceofbirth_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstplaceofbirth_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal placeofbirth_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Five values are sent positionally.
            Dim results() As Object = Me.Invoke("uiMstplaceofbirth_OpenRowHeader", New Object() {dataset, placeofbirth_id, username, usernameweb, user_password})
            ' The returned DataSet replaces the caller's.
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Place of birth save follows the DataSet, text id and user name shape.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstplaceofbirth_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstplaceofbirth_Save(ByRef objdst As System.Data.DataSet, ByVal placeofbirth_id As String, ByVal username As String) As Boolean
            Dim results() As Object = Me.Invoke("uiMstplaceofbirth_Save", New Object() {objdst, placeofbirth_id, username})
            ' objdst now refers to the service's DataSet.
            objdst = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Work schema month delete takes only the id, without the month and year that the read
        ''' calls send.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstworkschemamonth_DeleteRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstworkschemamonth_DeleteRow(ByVal workschemamonth_id As String) As Boolean
            ' One-element request, Boolean reply.
            Dim results() As Object = Me.Invoke("uiMstworkschemamonth_DeleteRow", New Object() {workschemamonth_id})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' This read identifies its data by three text values, month, year and id, and sends no
        ''' credentials. It returns its DataSet through the ByRef argument like the other reads.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstworkschemamonth_GetWorkschemaMonthNew", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstworkschemamonth_GetWorkschemaMonthNew(ByRef dataset As System.Data.DataSet, ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String) As Boolean
            ' Four values go out in the order dataset, month, year, id. Swapping month and year at
            ' the call site would not be caught here, since both are plain strings.
            Dim results() As Object = Me.Invoke("uiMstworkschemamonth_GetWorkschemaMonthNew", New Object() {dataset, workschemamonth_month, workschemamonth_year, workschemamonth_id})
            ' Index 1 of the reply replaces the caller's dataset.
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' The detail read has the same four-value shape as GetWorkschemaMonthNew: DataSet, month,
        ''' year, id, with no credentials.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstworkschemamonth_OpenRowDetil", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstworkschemamonth_OpenRowDetil(ByRef dataset As System.Data.DataSet, ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String) As Boolean
            ' The parameters are paired positionally, so the month string must come before the
            ' year string.
            Dim results() As Object = Me.Invoke("uiMstworkschemamonth_OpenRowDetil", New Object() {dataset, workschemamonth_month, workschemamonth_year, workschemamonth_id})
            ' The returned DataSet replaces the caller's variable.
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' The header read sends seven values: the DataSet, the month, year and id strings, then
        ''' the three credential strings. It is the longest request in this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstworkschemamonth_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstworkschemamonth_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal workschemamonth_month As String, ByVal workschemamonth_year As String, ByVal workschemamonth_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' The array order mirrors the seven declared parameters. The return value is at index
            ' 0 and the DataSet at index 1, because dataset is the only ByRef parameter.
            Dim results() As Object = Me.Invoke("uiMstworkschemamonth_OpenRowHeader", New Object() {dataset, workschemamonth_month, workschemamonth_year, workschemamonth_id, username, usernameweb, user_password})
            ' The caller's dataset is replaced by the reply's DataSet.
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Work schema month save sends only the DataSet and the id, with no user name, unlike
        ''' every other Save here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstworkschemamonth_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstworkschemamonth_Save(ByRef objdst As System.Data.DataSet, ByVal workschemamonth_id As String) As Boolean
            ' Two-element request: objdst then workschemamonth_id.
            Dim results() As Object = Me.Invoke("uiMstworkschemamonth_Save", New Object() {objdst, workschemamonth_id})
            ' objdst is replaced by the service's DataSet.
            objdst = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' The training type header read takes an Integer id, while training type Save and
        ''' DeleteRow above take text, so callers convert between the two.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstTrainingType_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstTrainingType_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal trainingtype_id As Integer, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' DataSet, integer id and three credential strings are sent in declaration order.
            Dim results() As Object = Me.Invoke("uiMstTrainingType_OpenRowHeader", New Object() {dataset, trainingtype_id, username, usernameweb, user_password})
            ' Index 1 of the reply becomes the caller's DataSet.
            dataset = CType(results(1), System.Data.DataSet)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' The operation name uses an uppercase P in Pkwt, while the save operation uses lowercase.
        ''' Each string must match its service operation exactly. The id is text and is named
        ''' plainly id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/uiMstEmployeePkwt_OpenRowHeader", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function uiMstEmployeePkwt_OpenRowHeader(ByRef dataset As System.Data.DataSet, ByVal id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
            ' Five values are sent positionally: dataset, id, username, usernameweb,
            ' user_password.
            Dim results() As Object = Me.Invoke("uiMstEmployeePkwt_OpenRowHeader", New Object() {dataset, id, username, usernameweb, user_password})
            ' The caller's dataset is replaced by the returned DataSet before the result is read.
            dataset = CType(results(1), System.Data.DataSet)
            ' The Boolean at index 0 is the service's answer. A fault or transport failure throws
            ' from Invoke instead, leaving the caller's dataset unchanged.
            Return CType(results(0), Boolean)
        End Function
    End Class
End Namespace
