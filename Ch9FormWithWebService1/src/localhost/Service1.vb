' A client proxy that forwards calls over SOAP/HTTP to a web service at a fixed local address.
' Each remote operation has a synchronous method that blocks until the reply arrives and returns
' the deserialized value, and a Begin/End pair for asynchronous use. The IAsyncResult that Begin
' returns must be passed to the matching End method to get the result. All calls go through the
' inherited Invoke, BeginInvoke and EndInvoke, which build the message from the operation name and
' an ordered argument array.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace localhost
    
    <System.Web.Services.WebServiceBindingAttribute(Name:="Service1Soap", [Namespace]:="http://tempuri.org/Ch9WebService1/Service1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Public Sub New()
            MyBase.New
            ' Every new proxy starts with this endpoint; callers can set Url to another host
            ' before calling.
            Me.Url = "http://localhost/Ch9WebService1/HomePage.asmx"
        End Sub
        
        ''' <summary>
        ''' The SOAP action and namespaces here must match those the service publishes, or the
        ''' service will not recognize the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ch9WebService1/Service1/DbConnect", RequestNamespace:="http://tempuri.org/Ch9WebService1/Service1", ResponseNamespace:="http://tempuri.org/Ch9WebService1/Servi"& _ 
            "ce1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DbConnect() As System.Data.DataSet
            ' The empty array sends no parameters; element 0 of the reply holds the return value.
            Dim results() As Object = Me.Invoke("DbConnect", New Object(-1) {})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginDbConnect(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DbConnect", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndDbConnect(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ch9WebService1/Service1/SalesTotal", RequestNamespace:="http://tempuri.org/Ch9WebService1/Service1", ResponseNamespace:="http://tempuri.org/Ch9WebService1/Servi"& _ 
            "ce1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SalesTotal(ByVal decPrice As Decimal, ByVal decTax As Decimal, ByVal decDiscount As Decimal) As Decimal
            ' The array order (price, tax, discount) must match the service's parameter order,
            ' because values are sent by position.
            Dim results() As Object = Me.Invoke("SalesTotal", New Object() {decPrice, decTax, decDiscount})
            Return CType(results(0),Decimal)
        End Function
        
        Public Function BeginSalesTotal(ByVal decPrice As Decimal, ByVal decTax As Decimal, ByVal decDiscount As Decimal, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SalesTotal", New Object() {decPrice, decTax, decDiscount}, callback, asyncState)
        End Function
        
        Public Function EndSalesTotal(ByVal asyncResult As System.IAsyncResult) As Decimal
            ' EndInvoke waits for the reply if it has not yet arrived, so calling this early
            ' blocks the calling thread.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Decimal)
        End Function
    End Class
End Namespace
