' Stand-in for the Ch9WebService1 web service, which is not in the repository.
Imports System.Web.Services

<WebService(Namespace:="http://tempuri.org/Ch9WebService1/Service1")>
Public Class Service1
    Inherits WebService

    <WebMethod()>
    Public Function DbConnect() As DataSet
        Dim dsPublishers As New DataSet
        dsPublishers.ReadXml(Server.MapPath("publishers.xml"))
        Return dsPublishers
    End Function

    <WebMethod()>
    Public Function SalesTotal(ByVal decPrice As Decimal, ByVal decTax As Decimal, ByVal decDiscount As Decimal) As Decimal
        Return Math.Round((decPrice - decDiscount) * (1 + decTax), 2)
    End Function

End Class
