''' <summary>The client's jobs: the real App and Page, started by the console host, against the running back end.</summary>
Public Class ClientTests

    Private ReadOnly app As Application = ClientHost.Start(New Uri(ClientHost.DefaultSource))

    Private Function Find(Of T)(name As String) As T
        Return CType(CType(app.RootVisual, UserControl).FindName(name), T)
    End Function

    Private Sub Run(ParamArray commands As String())
        For Each line In commands
            ClientHost.Execute(app, line)
        Next
    End Sub

    Private Function Names() As List(Of String)
        Return Find(Of DataGrid)("dataGrid1").Rows.Cast(Of ServiceReference1.Products)().Select(Function(p) p.ProductName).ToList()
    End Function

    Private Function Status() As String
        Return Find(Of TextBlock)("textBlock").Text
    End Function

    Private Sub GetProducts()
        Run("click Get")
        Assert.True(WaitFor(Function() Names().Contains("Chai")))
    End Sub

    Private Sub SelectProduct(name As String)
        Run("select " & Names().IndexOf(name))
    End Sub

    <Fact>
    Public Sub StartAndGetShowsSeededProducts()
        GetProducts()
        Assert.Contains("Chang", Names())
    End Sub

    <Fact>
    Public Sub InsertStoresProductAndEmptyPriceReachesThePage()
        Run("type textBoxProductName Ikura", "type textBoxUnitPrice 31", "click Insert")
        Assert.True(WaitFor(Function() Send("GET", "Products").Content.ReadAsStringAsync().Result.Contains("Ikura")))
        GetProducts()
        Assert.True(WaitFor(Function() Names().Contains("Ikura")))

        Dim console As New IO.StringWriter()
        Dim standardOutput = System.Console.Out
        System.Console.SetOut(console)
        Try
            Run("type textBoxUnitPrice", "click Insert")
        Finally
            System.Console.SetOut(standardOutput)
        End Try
        Assert.Contains("Eval: throw new Error(""Unhandled Error in Silverlight 2 Application ", console.ToString())
    End Sub

    <Fact>
    Public Sub EditAndSaveStoresUnitPrice()
        GetProducts()
        SelectProduct("Chef Anton's Cajun Seasoning")
        Run("edit UnitPrice 23.5", "click Save")
        Assert.True(WaitFor(Function() Price(Body(Send("GET", "Products(4)"))) = 23.5D))
    End Sub

    <Fact>
    Public Sub DeleteRemovesOnlyProductsWithoutOrderLines()
        GetProducts()
        Run("click Delete")
        Assert.Equal("", Status())

        SelectProduct("Aniseed Syrup")
        Run("click Delete")
        Assert.True(WaitFor(Function() Status() = "Completed"))
        Assert.Equal(404, CInt(Send("GET", "Products(3)").StatusCode))

        SelectProduct("Chai")
        Run("click Delete")
        Assert.True(WaitFor(Function() Status().StartsWith("OnSaveChangesCompleted Error")))
        Assert.Equal(200, CInt(Send("GET", "Products(1)").StatusCode))
    End Sub

    <Fact>
    Public Sub TypedProxyQueriesCustomers()
        Dim proxy As New ServiceReference1.NorthwindEntities(New Uri(ServiceRoot))
        Dim customers = proxy.Customers.ToList()
        Assert.Equal("Alfreds Futterkiste", customers.Single(Function(c) c.CustomerID = "ALFKI").CompanyName)
        Assert.Contains(customers, Function(c) c.CustomerID = "ANATR")
    End Sub

End Class
