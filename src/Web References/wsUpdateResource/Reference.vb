Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace wsUpdateResource

    '''<summary>
    '''  The client of the update service (wsUpdateResource.asmx): it lists the resource files, hands
    '''  them out and logs the updates. Its address comes from the setting
    '''  MESSeries_wsUpdateResource_wsUpdateResource.
    '''</summary>
    <WebServiceBinding(Name:="wsUpdateResourceSoap", [Namespace]:="http://tempuri.org/")>
    Partial Public Class wsUpdateResource
        Inherits SoapHttpClientProtocol

        Public Sub New()
            MyBase.New()
            ' The default address is read from the application settings when the object is
            ' constructed; setting Url afterwards points only this instance elsewhere.
            Me.Url = Global.MESSeries.My.MySettings.Default.MESSeries_wsUpdateResource_wsUpdateResource
        End Sub

        <SoapDocumentMethod("http://tempuri.org/GetDownLoadFileList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/")>
        Public Function GetDownLoadFileList(ByVal InXml As String) As String
            ' Item 0 of Invoke's result is the operation's return value, and a SOAP fault is
            ' thrown as a SoapException.
            Return CType(Me.Invoke("GetDownLoadFileList", New Object() {InXml})(0), String)
        End Function

        <SoapDocumentMethod("http://tempuri.org/GetFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/")>
        Public Function GetFile(ByVal FilePath As String, ByVal FileName As String) As <System.Xml.Serialization.XmlElement(DataType:="base64Binary")> Byte()
            Return CType(Me.Invoke("GetFile", New Object() {FilePath, FileName})(0), Byte())
        End Function

        ''' <summary>
        ''' This method and GetFile take the same pair, a folder FilePath and a FileName, which are
        ''' sent as two separate elements of the request.
        ''' </summary>
        <SoapDocumentMethod("http://tempuri.org/GetFileLastWriteTime", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/")>
        Public Function GetFileLastWriteTime(ByVal FilePath As String, ByVal FileName As String) As Date
            Return CType(Me.Invoke("GetFileLastWriteTime", New Object() {FilePath, FileName})(0), Date)
        End Function

        <SoapDocumentMethod("http://tempuri.org/SaveUpdateLog", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/")>
        Public Function SaveUpdateLog(ByVal InXml As String) As String
            Return CType(Me.Invoke("SaveUpdateLog", New Object() {InXml})(0), String)
        End Function
    End Class
End Namespace
