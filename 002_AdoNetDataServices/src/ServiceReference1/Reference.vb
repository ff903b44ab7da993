' Defines client-side entity classes for an ADO.NET data service, each a plain holder for one
' record's scalar columns and its references to related entities. A DataServiceKeyAttribute on
' every class names the property the data services client treats as that entity's key. Each class
' has a shared Create method that sets the key plus any other values passed to it. Its constructor
' creates its one collection-valued navigation property as an empty collection, and that
' property's setter ignores Nothing, so the getter never returns Nothing. Related classes point at
' each other in pairs, such as Orders.Shippers and Shippers.Orders, but no setter updates the
' other end, so callers must keep both sides consistent.
Imports System.Collections.ObjectModel
Imports System.Data.Services.Common

Namespace ServiceReference1
    
    ''' <summary>
    ''' OrderID is the key, and it is a plain Integer, so an Orders built with New alone reports
    ''' OrderID 0 until it is assigned.
    ''' </summary>
    <  _
     Global.System.Data.Services.Common.DataServiceKeyAttribute("OrderID")>  _
    Public Class Orders
        
        ''' <summary>
        ''' Nothing here means no freight value is recorded, which is distinct from 0D; the other
        ''' Nullable fields in these classes follow the same rule.
        ''' </summary>
        Private _Freight As System.Nullable(Of Decimal)
        
        Private _OrderDate As System.Nullable(Of Date)
        
        Private _OrderID As Integer
        
        Private _RequiredDate As System.Nullable(Of Date)
        
        Private _ShipAddress As String
        
        Private _ShipCity As String
        
        Private _ShipCountry As String
        
        Private _ShipName As String
        
        Private _ShippedDate As System.Nullable(Of Date)
        
        Private _ShipPostalCode As String
        
        Private _ShipRegion As String
        
        ''' <summary>
        ''' The single related entities in _Customers, _Employees and _Shippers start as Nothing and
        ''' stay so until assigned; only the collection field is created up front.
        ''' </summary>
        Private _Customers As Customers
        
        Private _Employees As Employees
        
        ''' <summary>
        ''' This field is set to an empty collection by the constructor and can only be replaced by
        ''' another non-Nothing collection, because the Order_Details setter drops Nothing.
        ''' </summary>
        Private _Order_Details As Collection(Of Order_Details)
        
        Private _Shippers As Shippers
        
        Public Sub New()
            ' Creating the collection here lets callers Add to Order_Details on a fresh instance
            ' without a null check; without it the getter would return Nothing on new instances.
            Me._Order_Details = New Collection(Of Order_Details)()
        End Sub
        
        ''' <summary>
        ''' Only OrderID is set; every other member keeps its default. For example,
        ''' CreateOrders(10248) yields OrderID 10248, Freight and all three dates without a value,
        ''' all string fields Nothing, and an empty Order_Details.
        ''' </summary>
        Public Shared Function CreateOrders(ByVal orderID As Integer) As Orders
            Dim newOrders As Orders = New Orders()
            newOrders.OrderID = orderID
            Return newOrders
        End Function
        
        Public Property Freight() As System.Nullable(Of Decimal)
            Get
                Return Me._Freight
            End Get
            Set
                Me._Freight = value
            End Set
        End Property
        
        Public Property OrderDate() As System.Nullable(Of Date)
            Get
                Return Me._OrderDate
            End Get
            Set
                Me._OrderDate = value
            End Set
        End Property
        
        Public Property OrderID() As Integer
            Get
                Return Me._OrderID
            End Get
            Set
                Me._OrderID = value
            End Set
        End Property
        
        Public Property RequiredDate() As System.Nullable(Of Date)
            Get
                Return Me._RequiredDate
            End Get
            Set
                Me._RequiredDate = value
            End Set
        End Property
        
        Public Property ShipAddress() As String
            Get
                Return Me._ShipAddress
            End Get
            Set
                Me._ShipAddress = value
            End Set
        End Property
        
        Public Property ShipCity() As String
            Get
                Return Me._ShipCity
            End Get
            Set
                Me._ShipCity = value
            End Set
        End Property
        
        Public Property ShipCountry() As String
            Get
                Return Me._ShipCountry
            End Get
            Set
                Me._ShipCountry = value
            End Set
        End Property
        
        Public Property ShipName() As String
            Get
                Return Me._ShipName
            End Get
            Set
                Me._ShipName = value
            End Set
        End Property
        
        Public Property ShippedDate() As System.Nullable(Of Date)
            Get
                Return Me._ShippedDate
            End Get
            Set
                Me._ShippedDate = value
            End Set
        End Property
        
        Public Property ShipPostalCode() As String
            Get
                Return Me._ShipPostalCode
            End Get
            Set
                Me._ShipPostalCode = value
            End Set
        End Property
        
        Public Property ShipRegion() As String
            Get
                Return Me._ShipRegion
            End Get
            Set
                Me._ShipRegion = value
            End Set
        End Property
        
        Public Property Customers() As Customers
            Get
                Return Me._Customers
            End Get
            Set
                Me._Customers = value
            End Set
        End Property
        
        Public Property Employees() As Employees
            Get
                Return Me._Employees
            End Get
            Set
                Me._Employees = value
            End Set
        End Property
        
        Public Property Order_Details() As Collection(Of Order_Details)
            Get
                Return Me._Order_Details
            End Get
            Set
                ' Assigning Nothing is silently ignored and the current collection stays. Any
                ' other value replaces the reference itself rather than copying items, so later
                ' changes made through the caller's variable show up here as well.
                If (Not (value) Is Nothing) Then
                    Me._Order_Details = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Setting this does not add the order to the shipper's Orders collection, and clearing it
        ''' does not remove it; the two ends are independent.
        ''' </summary>
        Public Property Shippers() As Shippers
            Get
                Return Me._Shippers
            End Get
            Set
                Me._Shippers = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' ProductID is the key. Discontinued is a plain Boolean rather than Nullable, so a product
    ''' built with New reads as not discontinued rather than unknown.
    ''' </summary>
    <  _
     Global.System.Data.Services.Common.DataServiceKeyAttribute("ProductID")>  _
    Public Class Products
        
        Private _Discontinued As Boolean
        
        Private _ProductID As Integer
        
        Private _ProductName As String
        
        Private _QuantityPerUnit As String
        
        ''' <summary>
        ''' The stock and reorder figures are nullable Short, so each holds at most 32767 or no
        ''' value at all; no setter checks range or sign.
        ''' </summary>
        Private _ReorderLevel As System.Nullable(Of Short)
        
        Private _UnitPrice As System.Nullable(Of Decimal)
        
        Private _UnitsInStock As System.Nullable(Of Short)
        
        Private _UnitsOnOrder As System.Nullable(Of Short)
        
        Private _Categories As Categories
        
        ''' <summary>
        ''' Like Orders, this collection starts empty in the constructor and its setter keeps it
        ''' from becoming Nothing.
        ''' </summary>
        Private _Order_Details As Collection(Of Order_Details)
        
        Private _Suppliers As Suppliers
        
        Public Sub New()
            Me._Order_Details = New Collection(Of Order_Details)()
        End Sub
        
        ''' <summary>
        ''' Fills Discontinued, ProductID and ProductName in that order and nothing else;
        ''' productName is stored as given, even Nothing. For example, CreateProducts(False, 7,
        ''' "Tea") gives a product with no price, stock or reorder values, no category or supplier,
        ''' and an empty Order_Details.
        ''' </summary>
        Public Shared Function CreateProducts(ByVal discontinued As Boolean, ByVal productID As Integer, ByVal productName As String) As Products
            Dim newProducts As Products = New Products()
            newProducts.Discontinued = discontinued
            newProducts.ProductID = productID
            newProducts.ProductName = productName
            Return newProducts
        End Function
        
        Public Property Discontinued() As Boolean
            Get
                Return Me._Discontinued
            End Get
            Set
                Me._Discontinued = value
            End Set
        End Property
        
        Public Property ProductID() As Integer
            Get
                Return Me._ProductID
            End Get
            Set
                Me._ProductID = value
            End Set
        End Property
        
        Public Property ProductName() As String
            Get
                Return Me._ProductName
            End Get
            Set
                Me._ProductName = value
            End Set
        End Property
        
        Public Property QuantityPerUnit() As String
            Get
                Return Me._QuantityPerUnit
            End Get
            Set
                Me._QuantityPerUnit = value
            End Set
        End Property
        
        Public Property ReorderLevel() As System.Nullable(Of Short)
            Get
                Return Me._ReorderLevel
            End Get
            Set
                Me._ReorderLevel = value
            End Set
        End Property
        
        Public Property UnitPrice() As System.Nullable(Of Decimal)
            Get
                Return Me._UnitPrice
            End Get
            Set
                Me._UnitPrice = value
            End Set
        End Property
        
        Public Property UnitsInStock() As System.Nullable(Of Short)
            Get
                Return Me._UnitsInStock
            End Get
            Set
                Me._UnitsInStock = value
            End Set
        End Property
        
        Public Property UnitsOnOrder() As System.Nullable(Of Short)
            Get
                Return Me._UnitsOnOrder
            End Get
            Set
                Me._UnitsOnOrder = value
            End Set
        End Property
        
        Public Property Categories() As Categories
            Get
                Return Me._Categories
            End Get
            Set
                Me._Categories = value
            End Set
        End Property
        
        Public Property Order_Details() As Collection(Of Order_Details)
            Get
                Return Me._Order_Details
            End Get
            Set
                ' A Nothing value is discarded; any other collection is taken by reference and
                ' becomes the one the getter returns.
                If (Not (value) Is Nothing) Then
                    Me._Order_Details = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' This reference is not linked to Suppliers.Products; adding a product to a supplier's
        ''' collection does not set it, nor does setting it add to the collection.
        ''' </summary>
        Public Property Suppliers() As Suppliers
            Get
                Return Me._Suppliers
            End Get
            Set
                Me._Suppliers = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The key is the Integer RegionID. Its Territories collection and each Territories.Region
    ''' reference can describe the same link, though neither updates the other.
    ''' </summary>
    <  _
     Global.System.Data.Services.Common.DataServiceKeyAttribute("RegionID")>  _
    Public Class Region
        
        Private _RegionDescription As String
        
        Private _RegionID As Integer
        
        Private _Territories As Collection(Of Territories)
        
        Public Sub New()
            Me._Territories = New Collection(Of Territories)()
        End Sub
        
        ''' <summary>
        ''' The description comes before the ID, so CreateRegion("Eastern", 1) sets
        ''' RegionDescription "Eastern" and RegionID 1, with Territories left empty.
        ''' </summary>
        Public Shared Function CreateRegion(ByVal regionDescription As String, ByVal regionID As Integer) As Region
            Dim newRegion As Region = New Region()
            newRegion.RegionDescription = regionDescription
            newRegion.RegionID = regionID
            Return newRegion
        End Function
        
        Public Property RegionDescription() As String
            Get
                Return Me._RegionDescription
            End Get
            Set
                Me._RegionDescription = value
            End Set
        End Property
        
        Public Property RegionID() As Integer
            Get
                Return Me._RegionID
            End Get
            Set
                Me._RegionID = value
            End Set
        End Property
        
        Public Property Territories() As Collection(Of Territories)
            Get
                Return Me._Territories
            End Get
            Set
                ' Nothing leaves the existing collection in place, so a caller who wants to empty
                ' the list must Clear it rather than assign Nothing.
                If (Not (value) Is Nothing) Then
                    Me._Territories = value
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' ShipperID is the key. The Orders collection is filled only by whoever adds to it; setting
    ''' Orders.Shippers on an order does not touch it.
    ''' </summary>
    <  _
     Global.System.Data.Services.Common.DataServiceKeyAttribute("ShipperID")>  _
    Public Class Shippers
        
        Private _CompanyName As String
        
        Private _Phone As String
        
        Private _ShipperID As Integer
        
        Private _Orders As Collection(Of Orders)
        
        Public Sub New()
            Me._Orders = New Collection(Of Orders)()
        End Sub
        
        ''' <summary>
        ''' Sets CompanyName and then ShipperID; Phone stays Nothing and Orders stays an empty
        ''' collection.
        ''' </summary>
        Public Shared Function CreateShippers(ByVal companyName As String, ByVal shipperID As Integer) As Shippers
            Dim newShippers As Shippers = New Shippers()
            newShippers.CompanyName = companyName
            newShippers.ShipperID = shipperID
            Return newShippers
        End Function
        
        Public Property CompanyName() As String
            Get
                Return Me._CompanyName
            End Get
            Set
                Me._CompanyName = value
            End Set
        End Property
        
        Public Property Phone() As String
            Get
                Return Me._Phone
            End Get
            Set
                Me._Phone = value
            End Set
        End Property
        
        Public Property ShipperID() As Integer
            Get
                Return Me._ShipperID
            End Get
            Set
                Me._ShipperID = value
            End Set
        End Property
        
        Public Property Orders() As Collection(Of Orders)
            Get
                Return Me._Orders
            End Get
            Set
                ' Nothing is ignored here as well; a non-Nothing collection replaces the current
                ' one by reference.
                If (Not (value) Is Nothing) Then
                    Me._Orders = value
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' SupplierID is the key. All contact and address members are free-form strings that no setter
    ''' checks for format or length.
    ''' </summary>
    <  _
     Global.System.Data.Services.Common.DataServiceKeyAttribute("SupplierID")>  _
    Public Class Suppliers
        
        Private _Address As String
        
        Private _City As String
        
        Private _CompanyName As String
        
        Private _ContactName As String
        
        Private _ContactTitle As String
        
        Private _Country As String
        
        Private _Fax As String
        
        Private _HomePage As String
        
        Private _Phone As String
        
        Private _PostalCode As String
        
        ''' <summary>
        ''' This is a plain String, unrelated to the Region entity class in this namespace; nothing
        ''' ties a supplier's region text to any Region entity.
        ''' </summary>
        Private _Region As String
        
        Private _SupplierID As Integer
        
        Private _Products As Collection(Of Products)
        
        Public Sub New()
            Me._Products = New Collection(Of Products)()
        End Sub
        
        ''' <summary>
        ''' Only CompanyName and SupplierID are set; the ten other string fields stay Nothing and
        ''' Products stays an empty collection.
        ''' </summary>
        Public Shared Function CreateSuppliers(ByVal companyName As String, ByVal supplierID As Integer) As Suppliers
            Dim newSuppliers As Suppliers = New Suppliers()
            newSuppliers.CompanyName = companyName
            newSuppliers.SupplierID = supplierID
            Return newSuppliers
        End Function
        
        Public Property Address() As String
            Get
                Return Me._Address
            End Get
            Set
                Me._Address = value
            End Set
        End Property
        
        Public Property City() As String
            Get
                Return Me._City
            End Get
            Set
                Me._City = value
            End Set
        End Property
        
        Public Property CompanyName() As String
            Get
                Return Me._CompanyName
            End Get
            Set
                Me._CompanyName = value
            End Set
        End Property
        
        Public Property ContactName() As String
            Get
                Return Me._ContactName
            End Get
            Set
                Me._ContactName = value
            End Set
        End Property
        
        Public Property ContactTitle() As String
            Get
                Return Me._ContactTitle
            End Get
            Set
                Me._ContactTitle = value
            End Set
        End Property
        
        Public Property Country() As String
            Get
                Return Me._Country
            End Get
            Set
                Me._Country = value
            End Set
        End Property
        
        Public Property Fax() As String
            Get
                Return Me._Fax
            End Get
            Set
                Me._Fax = value
            End Set
        End Property
        
        Public Property HomePage() As String
            Get
                Return Me._HomePage
            End Get
            Set
                Me._HomePage = value
            End Set
        End Property
        
        Public Property Phone() As String
            Get
                Return Me._Phone
            End Get
            Set
                Me._Phone = value
            End Set
        End Property
        
        Public Property PostalCode() As String
            Get
                Return Me._PostalCode
            End Get
            Set
                Me._PostalCode = value
            End Set
        End Property
        
        Public Property Region() As String
            Get
                Return Me._Region
            End Get
            Set
                Me._Region = value
            End Set
        End Property
        
        Public Property SupplierID() As Integer
            Get
                Return Me._SupplierID
            End Get
            Set
                Me._SupplierID = value
            End Set
        End Property
        
        Public Property Products() As Collection(Of Products)
            Get
                Return Me._Products
            End Get
            Set
                ' A Nothing value is dropped, so Products always holds a collection; any other
                ' value becomes the stored reference without copying.
                If (Not (value) Is Nothing) Then
                    Me._Products = value
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Unlike every other class here, the key TerritoryID is a String, so a Territories built with
    ''' New has a Nothing key rather than 0 until assigned.
    ''' </summary>
    <  _
     Global.System.Data.Services.Common.DataServiceKeyAttribute("TerritoryID")>  _
    Public Class Territories
        
        Private _TerritoryDescription As String
        
        Private _TerritoryID As String
        
        Private _Region As Region
        
        ''' <summary>
        ''' Here Employees is a collection, unlike the single Employees reference on Orders. It
        ''' starts empty in the constructor and its setter keeps it from becoming Nothing.
        ''' </summary>
        Private _Employees As Collection(Of Employees)
        
        Public Sub New()
            Me._Employees = New Collection(Of Employees)()
        End Sub
        
        ''' <summary>
        ''' Both parameters are Strings taken description first, so swapping them still compiles.
        ''' For example, CreateTerritories("North", "T1") sets TerritoryDescription "North" and
        ''' TerritoryID "T1", with Region left Nothing.
        ''' </summary>
        Public Shared Function CreateTerritories(ByVal territoryDescription As String, ByVal territoryID As String) As Territories
            Dim newTerritories As Territories = New Territories()
            newTerritories.TerritoryDescription = territoryDescription
            newTerritories.TerritoryID = territoryID
            Return newTerritories
        End Function
        
        Public Property TerritoryDescription() As String
            Get
                Return Me._TerritoryDescription
            End Get
            Set
                Me._TerritoryDescription = value
            End Set
        End Property
        
        Public Property TerritoryID() As String
            Get
                Return Me._TerritoryID
            End Get
            Set
                Me._TerritoryID = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assigning a Region here does not add this territory to that Region's Territories
        ''' collection; callers must update both if they need both.
        ''' </summary>
        Public Property Region() As Region
            Get
                Return Me._Region
            End Get
            Set
                Me._Region = value
            End Set
        End Property
        
        Public Property Employees() As Collection(Of Employees)
            Get
                Return Me._Employees
            End Get
            Set
                ' Assigning Nothing keeps the current collection; any other collection replaces it
                ' by reference, so the same instance may end up shared with the caller.
                If (Not (value) Is Nothing) Then
                    Me._Employees = value
                End If
            End Set
        End Property
    End Class
    
End Namespace
