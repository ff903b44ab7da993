''' <summary>The data layer: the model classes, the EDM metadata and the Northwind database, through NorthwindEntities.</summary>
Public Class ModelTests

    <Fact>
    Public Sub ReadsSeededProductsWithTheirCategoryAndOrderLines()
        Using context As New AdoNetDataServices.Web.NorthwindEntities()
            ' Include loads each product's category and order lines in the same query, so they can
            ' be read after ToList.
            Dim products = context.CreateObjectSet(Of AdoNetDataServices.Web.Products)("Products").Include("Categories").Include("Order_Details").ToList()
            Dim chang = products.Single(Function(p) p.ProductID = 2)
            Assert.Equal("Chang", chang.ProductName)
            Assert.Equal(19D, chang.UnitPrice.Value)
            Assert.Equal("Beverages", chang.Categories.CategoryName)
            ' The IDs are sorted first, since the query fixes no order for the order lines.
            Assert.Equal({10248, 10249}, chang.Order_Details.Select(Function(d) d.OrderID).OrderBy(Function(id) id))
            Assert.Empty(products.Single(Function(p) p.ProductID = 4).Order_Details)
        End Using
    End Sub

End Class
