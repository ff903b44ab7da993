''' <summary>The data layer: the model classes, the EDM metadata and the Northwind database, through NorthwindEntities.</summary>
Public Class ModelTests

    <Fact>
    Public Sub ReadsSeededProductsWithTheirCategoryAndOrderLines()
        Using context As New AdoNetDataServices.Web.NorthwindEntities()
            Dim products = context.CreateObjectSet(Of AdoNetDataServices.Web.Products)("Products").Include("Categories").Include("Order_Details").OrderBy(Function(p) p.ProductID).ToList()
            Assert.Equal({"Chai", "Chang", "Aniseed Syrup", "Chef Anton's Cajun Seasoning"}, products.Select(Function(p) p.ProductName))
            Assert.Equal(18D, products(0).UnitPrice.Value)
            Assert.Equal("Beverages", products(0).Categories.CategoryName)
            Assert.Equal({10248, 10249}, products(1).Order_Details.Select(Function(d) d.OrderID).OrderBy(Function(id) id))
            Assert.Empty(products(2).Order_Details)
        End Using
    End Sub

End Class
