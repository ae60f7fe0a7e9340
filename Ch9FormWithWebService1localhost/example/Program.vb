Imports Ch9FormWithWebService1.localhost

' Calls the web service through Service1: Example <sale price> <tax fraction> <discount>.
Module Program
    Sub Main(ByVal args As String())
        Dim objWS As New Service1
        Console.WriteLine(objWS.SalesTotal(CDec(args(0)), CDec(args(1)), CDec(args(2))))
        For Each publisher As DataRow In objWS.DbConnect().Tables("publishers").Rows
            Console.WriteLine(publisher("pub_id") & " " & publisher("pub_name"))
        Next
    End Sub
End Module
