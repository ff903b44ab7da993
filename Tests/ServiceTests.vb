''' <summary>The data service over HTTP, against the running back end.</summary>
Public Class ServiceTests

    <Fact>
    Public Sub ReadsProductsWithSeededNamesAndPrices()
        Dim response = Send("GET", "Products")
        Assert.Equal("application/atom+xml", response.Content.Headers.ContentType.MediaType)
        Dim entries = Body(response).Elements(Atom + "entry").ToList()
        Dim chai = entries.Single(Function(e) Value(e, "ProductName") = "Chai")
        Assert.Equal(18D, Price(chai))
        Assert.Equal(19D, Price(entries.Single(Function(e) Value(e, "ProductName") = "Chang")))
        ' The edit link is relative to the service root, while the entry id is absolute.
        Assert.Equal("Products(1)", chai.Elements(Atom + "link").Single(Function(l) l.@rel = "edit").@href)
        Assert.Equal("NorthwindModel.Products", chai.Element(Atom + "category").@term)
    End Sub

    <Fact>
    Public Sub ReadsCustomerByStringKey()
        Dim entry = Body(Send("GET", "Customers('ALFKI')"))
        Assert.Equal(ServiceRoot & "Customers('ALFKI')", entry.Element(Atom + "id").Value)
        Assert.Equal("Alfreds Futterkiste", Value(entry, "CompanyName"))
    End Sub

    <Fact>
    Public Sub ReadsOrderLinesOfProduct()
        ' Empty parentheses address the product's order-line collection; the ids are sorted
        ' because the feed's order is not fixed.
        Dim ids = Body(Send("GET", "Products(2)/Order_Details()")).Elements(Atom + "entry").Select(Function(e) e.Element(Atom + "id").Value)
        Assert.Equal({ServiceRoot & "Order_Details(OrderID=10248,ProductID=2)", ServiceRoot & "Order_Details(OrderID=10249,ProductID=2)"}, ids.OrderBy(Function(id) id))
    End Sub

    <Fact>
    Public Sub InsertsMergesReplacesAndDeletesProduct()
        ' ProductID 0 is sent, yet the Location is built from the ProductID the created entry
        ' returns, so the test takes the key from the answer.
        Dim created = Send("POST", "Products", "<d:ProductID m:type=""Edm.Int32"">0</d:ProductID><d:ProductName>Konbu</d:ProductName><d:UnitPrice m:type=""Edm.Decimal"">6</d:UnitPrice><d:Discontinued m:type=""Edm.Boolean"">false</d:Discontinued>")
        Assert.Equal(201, CInt(created.StatusCode))
        Dim location = created.Headers.Location.ToString()
        Assert.Equal(ServiceRoot & "Products(" & Value(Body(created), "ProductID") & ")", location)
        Assert.Equal("Konbu", Value(Body(Send("GET", location)), "ProductName"))

        ' MERGE sends only UnitPrice, so ProductName must survive.
        Assert.Equal(204, CInt(Send("MERGE", location, "<d:UnitPrice m:type=""Edm.Decimal"">7.5</d:UnitPrice>").StatusCode))
        Dim merged = Body(Send("GET", location))
        Assert.Equal(7.5D, Price(merged))
        Assert.Equal("Konbu", Value(merged, "ProductName"))

        Assert.Equal(204, CInt(Send("PUT", location, "<d:ProductName>Kombu</d:ProductName>").StatusCode))
        Dim replaced = Body(Send("GET", location))
        Assert.Equal("Kombu", Value(replaced, "ProductName"))
        ' PUT replaces the entry: UnitPrice, left out of the body, comes back null with
        ' m:null="true" rather than 7.5.
        Assert.Equal("true", replaced.Descendants(D + "UnitPrice").Single().Attribute(M + "null").Value)

        Assert.Equal(204, CInt(Send("DELETE", location).StatusCode))
        Assert.Equal(404, CInt(Send("GET", location).StatusCode))
    End Sub

    <Fact>
    Public Sub AnswersFailuresWithTheErrorBody()
        Dim unknown = Send("GET", "Nope")
        Assert.Equal(404, CInt(unknown.StatusCode))
        Assert.Equal("application/xml", unknown.Content.Headers.ContentType.MediaType)
        ' Even a 404 carries an m:error body whose message names the unknown segment.
        Assert.Contains("Nope", Body(unknown).Element(M + "message").Value)

        ' A quoted string where the integer key belongs is a syntax error, so the answer is 400.
        Assert.Equal(400, CInt(Send("GET", "Products('one')").StatusCode))
        Assert.Equal(403, CInt(Send("MERGE", "Customers('ANATR')", "<d:Phone>0</d:Phone>").StatusCode))

        ' Removing the link between a product and its order line breaks the foreign key, so it
        ' must fail, name the constraint and leave both order lines in place.
        Dim unlinked = Send("DELETE", "Products(2)/$links/Order_Details(OrderID=10248,ProductID=2)")
        Assert.True(CInt(unlinked.StatusCode) >= 400)
        Assert.Contains("FK_Order_Details_Products", Body(unlinked).Element(M + "message").Value)
        Assert.Equal(2, Body(Send("GET", "Products(2)/Order_Details()")).Elements(Atom + "entry").Count())
    End Sub

End Class
