' A SOAP client proxy calls two operations of a web service over HTTP: DbConnect, which returns a
' DataSet, and SalesTotal, which sends three decimals and returns a decimal. Each operation has a
' blocking form built on Invoke and a Begin/End pair built on BeginInvoke and EndInvoke. An End
' method must be given the IAsyncResult returned by its matching Begin call. All calls go to the
' Url set in the constructor.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


<System.Web.Services.WebServiceBindingAttribute(Name:="Service1Soap", [Namespace]:="http://tempuri.org/Ch9WebService1/Service1"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class Service1
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    Public Sub New()
        MyBase.New
        ' The endpoint is fixed to a local host address; callers can assign Url before any call to
        ' reach another server.
        Me.Url = "http://localhost/Ch9WebService1/HomePage.asmx"
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ch9WebService1/Service1/DbConnect", RequestNamespace:="http://tempuri.org/Ch9WebService1/Service1", ResponseNamespace:="http://tempuri.org/Ch9WebService1/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DbConnect() As System.Data.DataSet
        ' DbConnect takes no arguments, so an empty array (upper bound -1) is sent; the single
        ' return value arrives as element 0 and is cast to DataSet.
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
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ch9WebService1/Service1/SalesTotal", RequestNamespace:="http://tempuri.org/Ch9WebService1/Service1", ResponseNamespace:="http://tempuri.org/Ch9WebService1/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SalesTotal(ByVal decPrice As Decimal, ByVal decTax As Decimal, ByVal decDiscount As Decimal) As Decimal
        ' The array order price, tax, discount must match the parameter order of this method,
        ' because Invoke pairs the values with the parameters by position.
        Dim results() As Object = Me.Invoke("SalesTotal", New Object() {decPrice, decTax, decDiscount})
        Return CType(results(0),Decimal)
    End Function
    
    Public Function BeginSalesTotal(ByVal decPrice As Decimal, ByVal decTax As Decimal, ByVal decDiscount As Decimal, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SalesTotal", New Object() {decPrice, decTax, decDiscount}, callback, asyncState)
    End Function
    
    Public Function EndSalesTotal(ByVal asyncResult As System.IAsyncResult) As Decimal
        ' EndInvoke waits for the call to complete and rethrows any error it raised, so the cast
        ' only runs on a successful reply.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Decimal)
    End Function
End Class
