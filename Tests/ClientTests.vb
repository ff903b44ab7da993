''' <summary>The client's jobs: the real App and Page, started by the console host, against the running back end.</summary>
Public Class ClientTests

    ''' <summary>
    ''' xUnit creates a new instance for each test, so each test starts its own App and shares only
    ''' the back end and its database.
    ''' </summary>
    Private ReadOnly app As Application = ClientHost.Start(New Uri(ClientHost.DefaultSource))

    Private Function Find(Of T)(name As String) As T
        Return CType(CType(app.RootVisual, UserControl).FindName(name), T)
    End Function

    Private Sub Run(ParamArray commands As String())
        For Each line In commands
            ' Each command goes through the console host's parser in order; an unknown command or
            ' a missing control throws and fails the test.
            ClientHost.Execute(app, line)
        Next
    End Sub

    ''' <summary>The grid's product names, read on the UI thread, where the page changes them.</summary>
    Private Function Names() As List(Of String)
        Dim result As List(Of String) = Nothing
        ' The list is a copy, so later reloads don't change it; Cast throws if a row is not the
        ' proxy's Products type.
        Deployment.Current.Dispatcher.Invoke(Sub() result = Find(Of DataGrid)("dataGrid1").Rows.Cast(Of ServiceReference1.Products)().Select(Function(p) p.ProductName).ToList())
        Return result
    End Function

    ''' <summary>Runs the commands and waits until the page prints the text to the console, as Eval and MessageBox do.</summary>
    Private Function Prints(text As String, ParamArray commands As String()) As Boolean
        Dim console As New IO.StringWriter()
        Dim standardOutput = System.Console.Out
        ' Synchronized serializes writes that may come from other threads while WaitFor polls on
        ' this one; Finally restores the console even when a command throws.
        System.Console.SetOut(IO.TextWriter.Synchronized(console))
        Try
            Run(commands)
            Return WaitFor(Function() console.ToString().Contains(text))
        Finally
            System.Console.SetOut(standardOutput)
        End Try
    End Function

    Private Function Status() As String
        Return Find(Of TextBlock)("textBlock").Text
    End Function

    Private Sub GetProducts()
        Run("click Get")
        Assert.True(WaitFor(Function() Names().Contains("Chai")))
    End Sub

    Private Sub SelectProduct(name As String)
        ' The index follows the grid's current order, so the grid must be loaded first: with Chai
        ' in the first row, SelectProduct("Chai") sends "select 0".
        Run("select " & Names().IndexOf(name))
    End Sub

    <Fact>
    Public Sub StartAndGetShowsSeededProducts()
        GetProducts()
        Assert.Contains("Chang", Names())

        Send("POST", "Products", "<d:ProductID m:type=""Edm.Int32"">0</d:ProductID><d:ProductName>Tofu</d:ProductName><d:Discontinued m:type=""Edm.Boolean"">false</d:Discontinued>")
        Run("click Get")
        Assert.True(WaitFor(Function() Names().Contains("Tofu")))
        ' A second Get must replace the rows rather than append them, or Tofu and the seeded names
        ' would appear twice.
        Assert.Equal(Names().Distinct().Count(), Names().Count)

        ' A second App whose package address is on port 1, where the test expects no back end,
        ' must report the failed Get on its own status text.
        Dim offline = ClientHost.Start(New Uri("http://127.0.0.1:1/ClientBin/AdoNetDataServices.xap"))
        ClientHost.Execute(offline, "click Get")
        Dim offlineStatus = CType(CType(offline.RootVisual, UserControl).FindName("textBlock"), TextBlock)
        Assert.True(WaitFor(Function() offlineStatus.Text.StartsWith("Error: ")))
    End Sub

    <Fact>
    Public Sub InsertStoresProductAndEmptyPriceReachesThePage()
        Run("type textBoxProductName Ikura", "type textBoxUnitPrice 31", "click Insert")
        Assert.True(WaitFor(Function() Send("GET", "Products").Content.ReadAsStringAsync().Result.Contains("Ikura")))
        GetProducts()
        Assert.True(WaitFor(Function() Names().Contains("Ikura")))

        ' Typing with no text empties the box, and the status is read without WaitFor, so the
        ' empty price must fail before Run returns.
        Run("type textBoxUnitPrice", "click Insert")
        Assert.StartsWith("OnInsert Error: ", Status())

        Assert.True(Prints("MessageBox: System.Data.Services.Client.DataServiceRequestException", "type textBoxProductName " & New String("x"c, 41), "type textBoxUnitPrice 5", "click Insert"))
    End Sub

    <Fact>
    Public Sub EditAndSaveStoresUnitPrice()
        GetProducts()
        SelectProduct("Chef Anton's Cajun Seasoning")
        Run("edit UnitPrice 23.5", "click Save")
        Assert.True(WaitFor(Function() Price(Body(Send("GET", "Products(4)"))) = 23.5D))

        Assert.True(Prints("MessageBox: System.Data.Services.Client.DataServiceRequestException", "edit ProductName " & New String("x"c, 41), "click Save"))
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
        Assert.DoesNotContain("Aniseed Syrup", Names())

        SelectProduct("Chai")
        Run("click Delete")
        ' Chai has order lines, so its delete is expected to fail, and the row stays both on the
        ' service and in the grid.
        Assert.True(WaitFor(Function() Status().StartsWith("OnSaveChangesCompleted Error")))
        Assert.Equal(200, CInt(Send("GET", "Products(1)").StatusCode))
        Assert.Contains("Chai", Names())
    End Sub

    <Fact>
    Public Sub TypedProxyQueriesCustomers()
        Dim proxy As New ServiceReference1.NorthwindEntities(New Uri(ServiceRoot))
        Dim customers = proxy.Customers.ToList()
        Assert.Equal("Alfreds Futterkiste", customers.Single(Function(c) c.CustomerID = "ALFKI").CompanyName)
        Assert.Contains(customers, Function(c) c.CustomerID = "ANATR")
    End Sub

End Class
