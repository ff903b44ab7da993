' The tests share one database, loaded afresh by run.sh before the run, and the running back end.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module TestSupport

    Friend Const ServiceRoot As String = "http://127.0.0.1:8080/WebDataService1.svc/"
    Friend ReadOnly Atom As XNamespace = "http://www.w3.org/2005/Atom"
    Friend ReadOnly D As XNamespace = "http://schemas.microsoft.com/ado/2007/08/dataservices"
    Friend ReadOnly M As XNamespace = "http://schemas.microsoft.com/ado/2007/08/dataservices/metadata"
    Private ReadOnly client As New HttpClient()

    Friend Function Send(method As String, path As String, Optional properties As String = Nothing) As HttpResponseMessage
        ' A full address, such as a Location header, is used as it is; anything else is appended
        ' to ServiceRoot, so "Products(2)" becomes ServiceRoot & "Products(2)".
        Dim request As New HttpRequestMessage(New HttpMethod(method), If(path.StartsWith("http"), path, ServiceRoot & path))
        request.Headers.Accept.ParseAdd("application/atom+xml,application/xml")
        If properties IsNot Nothing Then
            ' Every body is wrapped as a product entry with the NorthwindModel.Products category,
            ' whatever path it is sent to.
            Dim entry = "<entry xmlns=""http://www.w3.org/2005/Atom"" xmlns:d=""" & D.NamespaceName & """ xmlns:m=""" & M.NamespaceName & """>" &
                "<category term=""NorthwindModel.Products"" scheme=""http://schemas.microsoft.com/ado/2007/08/dataservices/scheme"" />" &
                "<content type=""application/xml""><m:properties>" & properties & "</m:properties></content></entry>"
            request.Content = New StringContent(entry, Text.Encoding.UTF8, "application/atom+xml")
        End If
        ' Blocks until the answer arrives; error statuses such as 404 are returned, not thrown.
        Return client.SendAsync(request).Result
    End Function

    Friend Function Body(response As HttpResponseMessage) As XElement
        ' Throws on an empty body, such as a 204 answer.
        Return XElement.Parse(response.Content.ReadAsStringAsync().Result)
    End Function

    Friend Function Value(entry As XElement, name As String) As String
        Return entry.Descendants(D + name).Single().Value
    End Function

    Friend Function Price(entry As XElement) As Decimal
        ' Invariant culture makes "7.5" parse the same under any locale.
        Return Decimal.Parse(Value(entry, "UnitPrice"), Globalization.CultureInfo.InvariantCulture)
    End Function

    Friend Function WaitFor(condition As Func(Of Boolean)) As Boolean
        Dim deadline = Date.UtcNow.AddSeconds(20)
        ' Polls every 100 ms for up to 20 seconds; an exception from the condition ends the wait
        ' and fails the test.
        While Not condition()
            If Date.UtcNow > deadline Then Return False
            Threading.Thread.Sleep(100)
        End While
        Return True
    End Function

End Module
