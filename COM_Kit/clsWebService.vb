Imports System.Web.Services
Imports System.Web.Services.Protocols

''' <summary>The client of the MES web services (SOAP 1.1) that the program calls; its Url names the service.</summary>
<WebServiceBinding(Name:="MESWebServiceSoap", [Namespace]:="http://tempuri.org/")>
Public Class clsWebService
    Inherits SoapHttpClientProtocol

    ''' <summary>
    ''' SoapHttpClientProtocol sends this action in the SOAPAction header and wraps InXml in a
    ''' ChkUserSecurity element of that namespace, so a mismatch with the service's definition makes
    ''' the call fail.
    ''' </summary>
    <SoapDocumentMethod("http://tempuri.org/ChkUserSecurity", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/")>
    Public Function ChkUserSecurity(ByVal InXml As String) As String
        ' Invoke returns the reply's out values as an array, and item 0 is the operation's return
        ' value, the reply XML that clsKit's reply readers parse; a SOAP fault is thrown as a
        ' SoapException.
        Return CType(Me.Invoke("ChkUserSecurity", New Object() {InXml})(0), String)
    End Function

    <SoapDocumentMethod("http://tempuri.org/GetLicenseInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/")>
    Public Function GetLicenseInfo(ByVal InXml As String) As String
        Return CType(Me.Invoke("GetLicenseInfo", New Object() {InXml})(0), String)
    End Function

    <SoapDocumentMethod("http://tempuri.org/ChangePassword", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/")>
    Public Function ChangePassword(ByVal InXml As String) As String
        Return CType(Me.Invoke("ChangePassword", New Object() {InXml})(0), String)
    End Function

    ''' <summary>
    ''' InvokeSrv maps the part after the dot in its function name to one of these four methods, so
    ''' a new operation needs both a method here and a Case there.
    ''' </summary>
    <SoapDocumentMethod("http://tempuri.org/LoadParameter", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/")>
    Public Function LoadParameter(ByVal InXml As String) As String
        Return CType(Me.Invoke("LoadParameter", New Object() {InXml})(0), String)
    End Function
End Class
