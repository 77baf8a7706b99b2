Namespace com.dorranex.dev.purc

'''<remarks/>
<System.Web.Services.WebServiceBindingAttribute(Name:="PurchaseSoap", [Namespace]:="http://tempuri.org/"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class Purchase
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    '''<remarks/>
    Public Sub New()
        ' The base constructor sets up the SOAP client. The address set next stays on the instance
        ' and can be changed before a call, because each Invoke or BeginInvoke uses the current
        ' Url.
        MyBase.New()
        ' Purchase, Product and Authorize each point at their own service page on the same host
        ' and port, so moving the server means changing all three constructors.
        Me.Url = "http://licensing.example:8080/services/purchase.asmx"
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ActivatePurchase", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function ActivatePurchase(ByVal machineID As String, ByVal productKey As String) As String
        ' The name passed to Invoke must match this method, because Invoke reads the SOAP action
        ' and namespaces from the attribute above it. Arguments are sent in array order, so
        ' machineID goes before productKey.
        Dim results() As Object = Me.Invoke("ActivatePurchase", New Object() {machineID, productKey})
        ' The reply comes back as an array of the return value followed by any out values, so
        ' index 0 is the string result. A SOAP fault is thrown from Invoke instead, so this line
        ' runs only after a successful reply.
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Function BeginActivatePurchase(ByVal machineID As String, ByVal productKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Sends the same request without blocking, using the attribute on ActivatePurchase through
        ' the shared name. The callback runs when the reply arrives, and asyncState comes back
        ' through the IAsyncResult.
        Return Me.BeginInvoke("ActivatePurchase", New Object() {machineID, productKey}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndActivatePurchase(ByVal asyncResult As System.IAsyncResult) As String
        ' EndInvoke waits if the reply has not arrived yet and rethrows any fault from the call.
        ' It must get the IAsyncResult returned by BeginActivatePurchase.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function
End Class

End Namespace

Namespace com.dorranex.dev.prod

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.Web.Services.WebServiceBindingAttribute(Name:="ProductSoap", [Namespace]:="http://tempuri.org/"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class Product
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    '''<remarks/>
    Public Sub New()
        ' Sets up the product service client the same way as Purchase, each with its own page on
        ' the shared host.
        MyBase.New()
        Me.Url = "http://licensing.example:8080/services/product.asmx"
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GenerateProductCode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GenerateProductCode(ByVal productCode As String, ByVal licenseCount As Integer) As String
        ' licenseCount is boxed into the argument array and sent as an integer element after
        ' productCode.
        Dim results() As Object = Me.Invoke("GenerateProductCode", New Object() {productCode, licenseCount})
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Function BeginGenerateProductCode(ByVal productCode As String, ByVal licenseCount As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Shares its request metadata with GenerateProductCode through the method name, so
        ' renaming either one breaks the other.
        Return Me.BeginInvoke("GenerateProductCode", New Object() {productCode, licenseCount}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndGenerateProductCode(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetLatestVersion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetLatestVersion(ByVal sessionUID As String) As Version
        ' The reply is deserialized into the Version class below by matching element names to its
        ' public fields in the namespace given on that class.
        Dim results() As Object = Me.Invoke("GetLatestVersion", New Object() {sessionUID})
        ' The cast succeeds because the serializer builds the object from the declared return type
        ' Version. Fields missing from the reply keep their defaults, for example 0 for Major.
        Return CType(results(0), Version)
    End Function

    '''<remarks/>
    Public Function BeginGetLatestVersion(ByVal sessionUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetLatestVersion", New Object() {sessionUID}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndGetLatestVersion(ByVal asyncResult As System.IAsyncResult) As Version
        ' Like the synchronous call, waits for the reply or rethrows its fault before the Version
        ' is read from index 0.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), Version)
    End Function
End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
Public Class Version

    '''<remarks/>
    Public Product As String

    '''<remarks/>
    Public Major As Integer

    '''<remarks/>
    Public Minor As Integer

    '''<remarks/>
    Public Build As Integer

    '''<remarks/>
    Public Revision As Integer

    '''<remarks/>
    Public DateReleased As Date

    '''<remarks/>
    Public DownloadURL As String
End Class

End Namespace


Namespace com.dorranex.dev.auth

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Web.Services.WebServiceBindingAttribute(Name:="AuthorizeSoap", [Namespace]:="http://tempuri.org/")> _
Public Class Authorize
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    '''<remarks/>
    Public Sub New()
        MyBase.New()
        ' Authorize uses the same host and port as the other two clients.
        Me.Url = "http://licensing.example:8080/services/authorize.asmx"
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ConfirmSubscription", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function ConfirmSubscription(ByVal productKey As String) As String
        ' Only the product key is sent. Whatever the service decides comes back as the string at
        ' index 0.
        Dim results() As Object = Me.Invoke("ConfirmSubscription", New Object() {productKey})
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Function BeginConfirmSubscription(ByVal productKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("ConfirmSubscription", New Object() {productKey}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndConfirmSubscription(ByVal asyncResult As System.IAsyncResult) As String
        ' EndInvoke must be given the IAsyncResult from BeginConfirmSubscription, not one from
        ' another call.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function
End Class

End Namespace
