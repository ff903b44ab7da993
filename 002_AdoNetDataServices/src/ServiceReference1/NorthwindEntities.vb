Option Strict On
Option Explicit On

Namespace ServiceReference1
Partial Public Class NorthwindEntities
    Inherits Global.System.Data.Services.Client.DataServiceContext
    
    ''' <summary>
    ''' Holds the namespace with the trailing "ServiceReference1" removed, keeping the dot before
    ''' it. For "X.ServiceReference1" it is "X.". The namespace must contain "ServiceReference1", or
    ''' LastIndexOf gives -1 and Remove throws while the type is initialised.
    ''' </summary>
    Private Shared ROOTNAMESPACE As String = GetType(NorthwindEntities).Namespace.Remove(GetType(NorthwindEntities).Namespace.LastIndexOf("ServiceReference1"))
    
    ''' <summary>
    ''' Stays Nothing until the Categories property is first read, then holds that one query for the
    ''' life of the context; the other query fields below follow the same pattern.
    ''' </summary>
    Private _Categories As Global.System.Data.Services.Client.DataServiceQuery(Of Categories)
    
    Private _CustomerDemographics As Global.System.Data.Services.Client.DataServiceQuery(Of CustomerDemographics)
    
    Private _Customers As Global.System.Data.Services.Client.DataServiceQuery(Of Customers)
    
    Private _Employees As Global.System.Data.Services.Client.DataServiceQuery(Of Employees)
    
    Private _Order_Details As Global.System.Data.Services.Client.DataServiceQuery(Of Order_Details)
    
    Private _Orders As Global.System.Data.Services.Client.DataServiceQuery(Of Orders)
    
    Private _Products As Global.System.Data.Services.Client.DataServiceQuery(Of Products)
    
    Private _Region As Global.System.Data.Services.Client.DataServiceQuery(Of Region)
    
    Private _Shippers As Global.System.Data.Services.Client.DataServiceQuery(Of Shippers)
    
    Private _Suppliers As Global.System.Data.Services.Client.DataServiceQuery(Of Suppliers)
    
    Private _Territories As Global.System.Data.Services.Client.DataServiceQuery(Of Territories)
    
    ''' <summary>
    ''' A context cannot be built without the service root, so every query and AddTo call below is
    ''' resolved against this one base address.
    ''' </summary>
    Public Sub New(ByVal serviceRoot As Global.System.Uri)
        ' The base constructor must run before the resolvers are assigned, because they are
        ' properties set on the context that the base creates.
        MyBase.New(serviceRoot)
        ' Both resolvers are installed after the base constructor. Every entity type is then named
        ' the same way when sent to the service and when read back from it.
        Me.ResolveName = AddressOf Me.ResolveNameFromType
        Me.ResolveType = AddressOf Me.ResolveTypeFromName
    End Sub
    
    ''' <summary>
    ''' Maps a service type name to a client type. "NorthwindModel" is 14 characters, so
    ''' Substring(14) keeps the leading dot. "NorthwindModel.Products" gives ".Products", and the
    ''' lookup is ROOTNAMESPACE &amp; "ServiceReference1.Products".
    ''' </summary>
    Protected Function ResolveTypeFromName(ByVal typeName As String) As Global.System.Type
        ' The prefix test ignores case, but the cut is always 14 characters, so only this exact
        ' prefix length works.
        If typeName.StartsWith("NorthwindModel", StringComparison.OrdinalIgnoreCase) Then
            ' Passing True makes GetType throw instead of returning Nothing when no client class
            ' matches the name.
            Return Me.GetType().Assembly.GetType(String.Concat(ROOTNAMESPACE & "ServiceReference1", typeName.Substring(14)), true)
        Else
            ' Names outside NorthwindModel get no client type from this resolver.
            Return Nothing
        End If
    End Function
    
    ''' <summary>
    ''' Inverse of ResolveTypeFromName. A client type is sent as "NorthwindModel." plus its simple
    ''' name, so Products becomes "NorthwindModel.Products".
    ''' </summary>
    Protected Function ResolveNameFromType(ByVal clientType As Global.System.Type) As String
        ' Only types declared directly in this namespace are mapped; any other namespace returns
        ' Nothing.
        If clientType.Namespace.Equals(ROOTNAMESPACE & "ServiceReference1", StringComparison.OrdinalIgnoreCase) Then
            ' The simple Name is used, so the namespace of the client type is dropped. For the
            ' client type Products the result is "NorthwindModel.Products", which
            ' ResolveTypeFromName maps back to the same type, giving a round trip.
            Return "NorthwindModel."+clientType.Name
        Else
            ' A type from any other namespace gets no service name from this resolver.
            Return Nothing
        End If
    End Function
    
    ''' <summary>
    ''' Each entity set property builds its query on first read and caches it, so later reads return
    ''' the same DataServiceQuery. The string must match the entity set name on the service.
    ''' </summary>
    Public ReadOnly Property Categories() As Global.System.Data.Services.Client.DataServiceQuery(Of Categories)
        Get
            ' The first read finds Nothing and creates the query. Each later read skips this
            ' branch, so callers that add query options to the returned object all share it.
            If (Me._Categories Is Nothing) Then
                ' CreateQuery only builds the query object for the "Categories" set; no request is
                ' sent until the query is enumerated or executed.
                Me._Categories = MyBase.CreateQuery(Of Categories)("Categories")
            End If
            ' Returns the cached query, whether it was created just now or on an earlier read.
            Return Me._Categories
        End Get
    End Property
    
    ''' <summary>
    ''' Same lazy caching as Categories, keyed to the "CustomerDemographics" set.
    ''' </summary>
    Public ReadOnly Property CustomerDemographics() As Global.System.Data.Services.Client.DataServiceQuery(Of CustomerDemographics)
        Get
            If (Me._CustomerDemographics Is Nothing) Then
                ' The set name passed here must match the service's set name exactly, or requests
                ' go to a set that the service does not expose.
                Me._CustomerDemographics = MyBase.CreateQuery(Of CustomerDemographics)("CustomerDemographics")
            End If
            Return Me._CustomerDemographics
        End Get
    End Property
    
    Public ReadOnly Property Customers() As Global.System.Data.Services.Client.DataServiceQuery(Of Customers)
        Get
            If (Me._Customers Is Nothing) Then
                Me._Customers = MyBase.CreateQuery(Of Customers)("Customers")
            End If
            Return Me._Customers
        End Get
    End Property
    
    Public ReadOnly Property Employees() As Global.System.Data.Services.Client.DataServiceQuery(Of Employees)
        Get
            If (Me._Employees Is Nothing) Then
                Me._Employees = MyBase.CreateQuery(Of Employees)("Employees")
            End If
            Return Me._Employees
        End Get
    End Property
    
    ''' <summary>
    ''' The set name keeps the underscore, "Order_Details", matching the class name and the string
    ''' passed to AddToOrder_Details.
    ''' </summary>
    Public ReadOnly Property Order_Details() As Global.System.Data.Services.Client.DataServiceQuery(Of Order_Details)
        Get
            If (Me._Order_Details Is Nothing) Then
                ' Uses the same set name as AddToOrder_Details, so entities queried here and
                ' entities added there belong to one set.
                Me._Order_Details = MyBase.CreateQuery(Of Order_Details)("Order_Details")
            End If
            Return Me._Order_Details
        End Get
    End Property
    
    Public ReadOnly Property Orders() As Global.System.Data.Services.Client.DataServiceQuery(Of Orders)
        Get
            If (Me._Orders Is Nothing) Then
                Me._Orders = MyBase.CreateQuery(Of Orders)("Orders")
            End If
            Return Me._Orders
        End Get
    End Property
    
    Public ReadOnly Property Products() As Global.System.Data.Services.Client.DataServiceQuery(Of Products)
        Get
            If (Me._Products Is Nothing) Then
                Me._Products = MyBase.CreateQuery(Of Products)("Products")
            End If
            Return Me._Products
        End Get
    End Property
    
    ''' <summary>
    ''' This property returns the query for the Region entity set. It is unrelated to the String
    ''' Region property on Customers and Employees.
    ''' </summary>
    Public ReadOnly Property Region() As Global.System.Data.Services.Client.DataServiceQuery(Of Region)
        Get
            If (Me._Region Is Nothing) Then
                Me._Region = MyBase.CreateQuery(Of Region)("Region")
            End If
            Return Me._Region
        End Get
    End Property
    
    Public ReadOnly Property Shippers() As Global.System.Data.Services.Client.DataServiceQuery(Of Shippers)
        Get
            If (Me._Shippers Is Nothing) Then
                Me._Shippers = MyBase.CreateQuery(Of Shippers)("Shippers")
            End If
            Return Me._Shippers
        End Get
    End Property
    
    Public ReadOnly Property Suppliers() As Global.System.Data.Services.Client.DataServiceQuery(Of Suppliers)
        Get
            If (Me._Suppliers Is Nothing) Then
                Me._Suppliers = MyBase.CreateQuery(Of Suppliers)("Suppliers")
            End If
            Return Me._Suppliers
        End Get
    End Property
    
    ''' <summary>
    ''' The last of the eleven cached queries; each has its own backing field, so reading one never
    ''' creates another.
    ''' </summary>
    Public ReadOnly Property Territories() As Global.System.Data.Services.Client.DataServiceQuery(Of Territories)
        Get
            If (Me._Territories Is Nothing) Then
                Me._Territories = MyBase.CreateQuery(Of Territories)("Territories")
            End If
            Return Me._Territories
        End Get
    End Property
    
    ''' <summary>
    ''' Each AddTo method starts tracking the entity as added under the named set. It is sent on the
    ''' next save, not now.
    ''' </summary>
    Public Sub AddToCategories(ByVal categories As Categories)
        ' The first argument names the target set and must match the string used by the Categories
        ' query, so that the added entity goes to the same set that is read.
        MyBase.AddObject("Categories", categories)
    End Sub
    
    Public Sub AddToCustomerDemographics(ByVal customerDemographics As CustomerDemographics)
        MyBase.AddObject("CustomerDemographics", customerDemographics)
    End Sub
    
    Public Sub AddToCustomers(ByVal customers As Customers)
        MyBase.AddObject("Customers", customers)
    End Sub
    
    Public Sub AddToEmployees(ByVal employees As Employees)
        MyBase.AddObject("Employees", employees)
    End Sub
    
    Public Sub AddToOrder_Details(ByVal order_Details As Order_Details)
        ' The set name here is "Order_Details", the same string used when querying, so added rows
        ' and queried rows use one set.
        MyBase.AddObject("Order_Details", order_Details)
    End Sub
    
    Public Sub AddToOrders(ByVal orders As Orders)
        MyBase.AddObject("Orders", orders)
    End Sub
    
    Public Sub AddToProducts(ByVal products As Products)
        MyBase.AddObject("Products", products)
    End Sub
    
    Public Sub AddToRegion(ByVal region As Region)
        MyBase.AddObject("Region", region)
    End Sub
    
    Public Sub AddToShippers(ByVal shippers As Shippers)
        MyBase.AddObject("Shippers", shippers)
    End Sub
    
    Public Sub AddToSuppliers(ByVal suppliers As Suppliers)
        MyBase.AddObject("Suppliers", suppliers)
    End Sub
    
    Public Sub AddToTerritories(ByVal territories As Territories)
        ' Like the other AddTo methods, this only records the entity in the context; nothing
        ' reaches the service until a later save.
        MyBase.AddObject("Territories", territories)
    End Sub
End Class

''' <summary>
''' CategoryID is the key the client uses to identify this entity, for example Categories(1).
''' </summary>
<Global.System.Data.Services.Common.DataServiceKeyAttribute("CategoryID")>  _
Public Class Categories
    
    ''' <summary>
    ''' Holds the key named in DataServiceKeyAttribute, so two Categories objects with the same
    ''' CategoryID refer to the same entity on the service.
    ''' </summary>
    Private _CategoryID As Integer
    
    Private _CategoryName As String
    
    Private _Description As String
    
    ''' <summary>
    ''' Holds the raw bytes as stored. The getter hands out copies, but the setter keeps the
    ''' caller's array.
    ''' </summary>
    Private _Picture() As Byte
    
    ''' <summary>
    ''' A navigation collection. The constructor sets it, and the setter ignores Nothing, so it is
    ''' never Nothing.
    ''' </summary>
    Private _Products As Global.System.Collections.ObjectModel.Collection(Of Products)
    
    ''' <summary>
    ''' Sets only the key and the name. Every other property keeps its default, and Products starts
    ''' as an empty collection.
    ''' </summary>
    Public Shared Function CreateCategories(ByVal categoryID As Integer, ByVal categoryName As String) As Categories
        ' New runs the constructor, so the returned object already has an empty Products
        ' collection.
        Dim categories As Categories = New Categories()
        ' The key is set first. With CreateCategories(1, "X"), CategoryID is 1 and CategoryName is
        ' "X", while Description and Picture stay Nothing.
        categories.CategoryID = categoryID
        categories.CategoryName = categoryName
        Return categories
    End Function
    
    Public Property CategoryID() As Integer
        Get
            Return Me._CategoryID
        End Get
        Set
            Me._CategoryID = value
        End Set
    End Property
    
    Public Property CategoryName() As String
        Get
            Return Me._CategoryName
        End Get
        Set
            Me._CategoryName = value
        End Set
    End Property
    
    Public Property Description() As String
        Get
            Return Me._Description
        End Get
        Set
            Me._Description = value
        End Set
    End Property
    
    Public Property Picture() As Byte()
        Get
            ' Returns a copy, so changing the returned array leaves the stored picture unchanged.
            ' A missing picture comes back as Nothing.
            If (Not (Me._Picture) Is Nothing) Then
                ' Clone returns Object, so CType is needed under Option Strict On. A copy of a
                ' Byte array copies every byte, so callers cannot alter the stored bytes through
                ' it.
                Return CType(Me._Picture.Clone,Byte())
            Else
                Return Nothing
            End If
        End Get
        Set
            ' Stores the caller's array itself, not a copy, so later changes to that array show
            ' through this property.
            Me._Picture = value
        End Set
    End Property
    
    Public Property Products() As Global.System.Collections.ObjectModel.Collection(Of Products)
        Get
            Return Me._Products
        End Get
        Set
            ' Assigning Nothing is ignored, so the collection created in the constructor is never
            ' replaced by Nothing.
            If (Not (value) Is Nothing) Then
                ' Only a non-Nothing value replaces the current collection. Setting Nothing leaves
                ' the old collection and its items in place.
                Me._Products = value
            End If
        End Set
    End Property
    
    Public Sub New()
        MyBase.New
        ' Starts empty so that code can always add to or enumerate Products.
        Me._Products = New Global.System.Collections.ObjectModel.Collection(Of Products)()
    End Sub
End Class

''' <summary>
''' The key is a String, so CustomerTypeID, not a number, identifies each row.
''' </summary>
<Global.System.Data.Services.Common.DataServiceKeyAttribute("CustomerTypeID")>  _
Public Class CustomerDemographics
    
    Private _CustomerDesc As String
    
    Private _CustomerTypeID As String
    
    Private _Customers As Global.System.Collections.ObjectModel.Collection(Of Customers)
    
    ''' <summary>
    ''' Only the key is set. CustomerDesc stays Nothing, and Customers starts as an empty collection
    ''' from the constructor.
    ''' </summary>
    Public Shared Function CreateCustomerDemographics(ByVal customerTypeID As String) As CustomerDemographics
        Dim customerDemographics As CustomerDemographics = New CustomerDemographics()
        customerDemographics.CustomerTypeID = customerTypeID
        Return customerDemographics
    End Function
    
    Public Property CustomerDesc() As String
        Get
            Return Me._CustomerDesc
        End Get
        Set
            Me._CustomerDesc = value
        End Set
    End Property
    
    Public Property CustomerTypeID() As String
        Get
            Return Me._CustomerTypeID
        End Get
        Set
            Me._CustomerTypeID = value
        End Set
    End Property
    
    Public Property Customers() As Global.System.Collections.ObjectModel.Collection(Of Customers)
        Get
            Return Me._Customers
        End Get
        Set
            ' Assigning Nothing is ignored, so the Customers collection created in the constructor
            ' stays in place.
            If (Not (value) Is Nothing) Then
                Me._Customers = value
            End If
        End Set
    End Property
    
    Public Sub New()
        MyBase.New
        ' Starts empty so that callers can enumerate or add to Customers without a Nothing check.
        Me._Customers = New Global.System.Collections.ObjectModel.Collection(Of Customers)()
    End Sub
End Class

''' <summary>
''' The key is the String CustomerID. This class has no shared Create function, so instances are
''' made with New and the key is set through the CustomerID property.
''' </summary>
<Global.System.Data.Services.Common.DataServiceKeyAttribute("CustomerID")>  _
Public Class Customers
    
    Private _Address As String
    
    Private _City As String
    
    Private _CompanyName As String
    
    Private _ContactName As String
    
    Private _ContactTitle As String
    
    Private _Country As String
    
    Private _CustomerID As String
    
    Private _Fax As String
    
    Private _Phone As String
    
    Private _PostalCode As String
    
    ''' <summary>
    ''' Plain text. It is not a link to the Region entity type that has its own set in
    ''' NorthwindEntities.
    ''' </summary>
    Private _Region As String
    
    ''' <summary>
    ''' Links a customer to many CustomerDemographics. CustomerDemographics also holds a Customers
    ''' collection, so the relation can be walked from either side.
    ''' </summary>
    Private _CustomerDemographics As Global.System.Collections.ObjectModel.Collection(Of CustomerDemographics)
    
    ''' <summary>
    ''' Orders that belong to this customer. It is created empty in the constructor and never set to
    ''' Nothing.
    ''' </summary>
    Private _Orders As Global.System.Collections.ObjectModel.Collection(Of Orders)
    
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
    
    ''' <summary>
    ''' The key property. Changing it after the entity is tracked changes which row the object
    ''' claims to be, so set it before AddToCustomers.
    ''' </summary>
    Public Property CustomerID() As String
        Get
            Return Me._CustomerID
        End Get
        Set
            Me._CustomerID = value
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
    
    Public Property CustomerDemographics() As Global.System.Collections.ObjectModel.Collection(Of CustomerDemographics)
        Get
            Return Me._CustomerDemographics
        End Get
        Set
            ' The guard keeps the collection from being set to Nothing, so callers can enumerate
            ' CustomerDemographics without a Nothing check.
            If (Not (value) Is Nothing) Then
                Me._CustomerDemographics = value
            End If
        End Set
    End Property
    
    Public Property Orders() As Global.System.Collections.ObjectModel.Collection(Of Orders)
        Get
            Return Me._Orders
        End Get
        Set
            If (Not (value) Is Nothing) Then
                Me._Orders = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Both collections are created here, before any property can be read, so a new Customers is
    ''' ready to enumerate.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me._CustomerDemographics = New Global.System.Collections.ObjectModel.Collection(Of CustomerDemographics)()
        Me._Orders = New Global.System.Collections.ObjectModel.Collection(Of Orders)()
    End Sub
End Class

''' <summary>
''' EmployeeID is an Integer key, so Employees(5) identifies the employee whose EmployeeID is 5.
''' </summary>
<Global.System.Data.Services.Common.DataServiceKeyAttribute("EmployeeID")>  _
Public Class Employees
    
    Private _Address As String
    
    ''' <summary>
    ''' The date is nullable, so a missing value is Nothing rather than a default date.
    ''' </summary>
    Private _BirthDate As Global.System.Nullable(Of Date)
    
    Private _City As String
    
    Private _Country As String
    
    Private _EmployeeID As Integer
    
    Private _Extension As String
    
    Private _FirstName As String
    
    ''' <summary>
    ''' Nullable like BirthDate, so an unknown hire date is Nothing rather than a default date.
    ''' </summary>
    Private _HireDate As Global.System.Nullable(Of Date)
    
    Private _HomePhone As String
    
    Private _LastName As String
    
    Private _Notes As String
    
    Private _Photo() As Byte
    
    Private _PhotoPath As String
    
    Private _PostalCode As String
    
    Private _Region As String
    
    Private _Title As String
    
    Private _TitleOfCourtesy As String
    
    ''' <summary>
    ''' A collection of the same Employees type, so an employee can hold a list of other employees.
    ''' </summary>
    Private _Employees1 As Global.System.Collections.ObjectModel.Collection(Of Employees)
    
    ''' <summary>
    ''' A single Employees reference. Together with Employees1, this lets employees link to each
    ''' other.
    ''' </summary>
    Private _Employees2 As Employees
    
    Private _Orders As Global.System.Collections.ObjectModel.Collection(Of Orders)
    
    Private _Territories As Global.System.Collections.ObjectModel.Collection(Of Territories)
    
    ''' <summary>
    ''' Sets the key and both names. CreateEmployees(3, "A", "B") gives EmployeeID 3 and leaves both
    ''' dates as Nothing and every other string as Nothing.
    ''' </summary>
    Public Shared Function CreateEmployees(ByVal employeeID As Integer, ByVal firstName As String, ByVal lastName As String) As Employees
        Dim employees As Employees = New Employees()
        employees.EmployeeID = employeeID
        employees.FirstName = firstName
        employees.LastName = lastName
        Return employees
    End Function
    
    Public Property Address() As String
        Get
            Return Me._Address
        End Get
        Set
            Me._Address = value
        End Set
    End Property
    
    ''' <summary>
    ''' Nothing here means the date is absent. HasValue shows whether a real date was loaded or set.
    ''' </summary>
    Public Property BirthDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._BirthDate
        End Get
        Set
            Me._BirthDate = value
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
    
    Public Property Country() As String
        Get
            Return Me._Country
        End Get
        Set
            Me._Country = value
        End Set
    End Property
    
    Public Property EmployeeID() As Integer
        Get
            Return Me._EmployeeID
        End Get
        Set
            Me._EmployeeID = value
        End Set
    End Property
    
    Public Property Extension() As String
        Get
            Return Me._Extension
        End Get
        Set
            Me._Extension = value
        End Set
    End Property
    
    Public Property FirstName() As String
        Get
            Return Me._FirstName
        End Get
        Set
            Me._FirstName = value
        End Set
    End Property
    
    Public Property HireDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._HireDate
        End Get
        Set
            Me._HireDate = value
        End Set
    End Property
    
    Public Property HomePhone() As String
        Get
            Return Me._HomePhone
        End Get
        Set
            Me._HomePhone = value
        End Set
    End Property
    
    Public Property LastName() As String
        Get
            Return Me._LastName
        End Get
        Set
            Me._LastName = value
        End Set
    End Property
    
    Public Property Notes() As String
        Get
            Return Me._Notes
        End Get
        Set
            Me._Notes = value
        End Set
    End Property
    
    Public Property Photo() As Byte()
        Get
            If (Not (Me._Photo) Is Nothing) Then
                ' The same copy-on-read as Categories.Picture; CType turns the Object that Clone
                ' returns back into Byte().
                Return CType(Me._Photo.Clone,Byte())
            Else
                Return Nothing
            End If
        End Get
        Set
            ' Keeps the caller's array, so editing it afterwards changes what the next read
            ' copies.
            Me._Photo = value
        End Set
    End Property
    
    Public Property PhotoPath() As String
        Get
            Return Me._PhotoPath
        End Get
        Set
            Me._PhotoPath = value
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
    
    Public Property Title() As String
        Get
            Return Me._Title
        End Get
        Set
            Me._Title = value
        End Set
    End Property
    
    Public Property TitleOfCourtesy() As String
        Get
            Return Me._TitleOfCourtesy
        End Get
        Set
            Me._TitleOfCourtesy = value
        End Set
    End Property
    
    Public Property Employees1() As Global.System.Collections.ObjectModel.Collection(Of Employees)
        Get
            Return Me._Employees1
        End Get
        Set
            ' Assigning Nothing is ignored here as in the other collection setters.
            If (Not (value) Is Nothing) Then
                Me._Employees1 = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' This single reference, unlike the collection properties, does accept Nothing.
    ''' </summary>
    Public Property Employees2() As Employees
        Get
            Return Me._Employees2
        End Get
        Set
            Me._Employees2 = value
        End Set
    End Property
    
    Public Property Orders() As Global.System.Collections.ObjectModel.Collection(Of Orders)
        Get
            Return Me._Orders
        End Get
        Set
            If (Not (value) Is Nothing) Then
                ' Only a non-Nothing collection replaces the current one.
                Me._Orders = value
            End If
        End Set
    End Property
    
    Public Property Territories() As Global.System.Collections.ObjectModel.Collection(Of Territories)
        Get
            Return Me._Territories
        End Get
        Set
            If (Not (value) Is Nothing) Then
                Me._Territories = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Runs on every path that creates an Employees, including CreateEmployees, so the collections
    ''' are set before the factory assigns any value.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' All three collections start empty and their setters ignore Nothing, so they are never
        ' Nothing.
        Me._Employees1 = New Global.System.Collections.ObjectModel.Collection(Of Employees)()
        Me._Orders = New Global.System.Collections.ObjectModel.Collection(Of Orders)()
        Me._Territories = New Global.System.Collections.ObjectModel.Collection(Of Territories)()
    End Sub
End Class

''' <summary>
''' The key is composite, so both OrderID and ProductID must be set to identify a row, for example
''' Order_Details(OrderID=1,ProductID=2).
''' </summary>
<Global.System.Data.Services.Common.DataServiceKeyAttribute(New String() {"OrderID", "ProductID"})>  _
Public Class Order_Details
    
    ''' <summary>
    ''' Stored as Single, so fractional values such as 0.15 are held only approximately, unlike
    ''' UnitPrice.
    ''' </summary>
    Private _Discount As Single
    
    ''' <summary>
    ''' One half of the composite key. It also names the order that this detail row belongs to.
    ''' </summary>
    Private _OrderID As Integer
    
    ''' <summary>
    ''' The other half of the key. A row is identified only when both OrderID and ProductID are set.
    ''' </summary>
    Private _ProductID As Integer
    
    ''' <summary>
    ''' A Short, so Quantity holds values from -32768 to 32767, and a larger value cannot be
    ''' assigned without an overflow.
    ''' </summary>
    Private _Quantity As Short
    
    ''' <summary>
    ''' Decimal keeps exact base-10 amounts, so a price such as 18.00 keeps its digits.
    ''' </summary>
    Private _UnitPrice As Decimal
    
    ''' <summary>
    ''' The related order object. It stays Nothing until set or loaded, even when OrderID is set.
    ''' </summary>
    Private _Orders As Orders
    
    ''' <summary>
    ''' The related product object. It stays Nothing until set or loaded, independent of ProductID.
    ''' </summary>
    Private _Products As Products
    
    ''' <summary>
    ''' Sets all five scalar values. Orders and Products stay Nothing until they are set or loaded.
    ''' </summary>
    Public Shared Function CreateOrder_Details(ByVal discount As Single, ByVal orderID As Integer, ByVal productID As Integer, ByVal quantity As Short, ByVal unitPrice As Decimal) As Order_Details
        ' The default constructor creates no collections, since this class has only single
        ' references.
        Dim order_Details As Order_Details = New Order_Details()
        order_Details.Discount = discount
        ' Both key parts are set here. CreateOrder_Details(0, 10, 7, 2, 5.5D) gives the key
        ' OrderID 10 with ProductID 7, a Quantity of 2 and a UnitPrice of 5.5.
        order_Details.OrderID = orderID
        order_Details.ProductID = productID
        order_Details.Quantity = quantity
        order_Details.UnitPrice = unitPrice
        Return order_Details
    End Function
    
    Public Property Discount() As Single
        Get
            Return Me._Discount
        End Get
        Set
            Me._Discount = value
        End Set
    End Property
    
    ''' <summary>
    ''' Changing either key part changes which detail row the object stands for.
    ''' </summary>
    Public Property OrderID() As Integer
        Get
            Return Me._OrderID
        End Get
        Set
            Me._OrderID = value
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
    
    Public Property Quantity() As Short
        Get
            Return Me._Quantity
        End Get
        Set
            Me._Quantity = value
        End Set
    End Property
    
    Public Property UnitPrice() As Decimal
        Get
            Return Me._UnitPrice
        End Get
        Set
            Me._UnitPrice = value
        End Set
    End Property
    
    ''' <summary>
    ''' Both references accept Nothing, unlike the collection properties on the other classes.
    ''' </summary>
    Public Property Orders() As Orders
        Get
            Return Me._Orders
        End Get
        Set
            ' Stores the reference as given, including Nothing. OrderID is not updated from it.
            Me._Orders = value
        End Set
    End Property
    
    Public Property Products() As Products
        Get
            Return Me._Products
        End Get
        Set
            ' Stores the reference as given, including Nothing. ProductID is not updated from it.
            Me._Products = value
        End Set
    End Property
End Class

End Namespace
