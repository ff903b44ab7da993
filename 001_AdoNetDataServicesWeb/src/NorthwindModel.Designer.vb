Option Strict On
Option Explicit On

Imports System
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization
Imports System.ComponentModel

<Assembly: EdmSchemaAttribute()>


'''<summary>
'''There are no comments for Products in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Products"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class Products
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new Products object.
    '''</summary>
    '''<param name="discontinued">Initial value of Discontinued.</param>
    '''<param name="productID">Initial value of ProductID.</param>
    '''<param name="productName">Initial value of ProductName.</param>
    Public Shared Function CreateProducts(ByVal discontinued As Boolean, ByVal productID As Integer, ByVal productName As String) As Products
        Dim newProducts As New Products()
        newProducts.Discontinued = discontinued
        newProducts.ProductID = productID
        newProducts.ProductName = productName
        Return newProducts
    End Function
    
    #End Region
    
    #Region "Primitive Properties"
    
    '''<summary>
    '''There are no comments for Discontinued in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Discontinued() As Boolean
        Get
            Return Me._Discontinued
        End Get
        Set
            Me.ReportPropertyChanging("Discontinued")
            Me._Discontinued = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Discontinued")
        End Set
    End Property
    Private _Discontinued As Boolean
    
    '''<summary>
    '''There are no comments for ProductID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property ProductID() As Integer
        Get
            Return Me._ProductID
        End Get
        Set
            Me.ReportPropertyChanging("ProductID")
            Me._ProductID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ProductID")
        End Set
    End Property
    Private _ProductID As Integer
    
    '''<summary>
    '''There are no comments for ProductName in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property ProductName() As String
        Get
            Return Me._ProductName
        End Get
        Set
            Me.ReportPropertyChanging("ProductName")
            Me._ProductName = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("ProductName")
        End Set
    End Property
    Private _ProductName As String
    
    '''<summary>
    '''There are no comments for QuantityPerUnit in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property QuantityPerUnit() As String
        Get
            Return Me._QuantityPerUnit
        End Get
        Set
            Me.ReportPropertyChanging("QuantityPerUnit")
            Me._QuantityPerUnit = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("QuantityPerUnit")
        End Set
    End Property
    Private _QuantityPerUnit As String
    
    '''<summary>
    '''There are no comments for ReorderLevel in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property ReorderLevel() As Global.System.Nullable(Of Short)
        Get
            Return Me._ReorderLevel
        End Get
        Set
            Me.ReportPropertyChanging("ReorderLevel")
            Me._ReorderLevel = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ReorderLevel")
        End Set
    End Property
    Private _ReorderLevel As Global.System.Nullable(Of Short)
    
    '''<summary>
    '''There are no comments for UnitPrice in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property UnitPrice() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._UnitPrice
        End Get
        Set
            Me.ReportPropertyChanging("UnitPrice")
            Me._UnitPrice = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitPrice")
        End Set
    End Property
    Private _UnitPrice As Global.System.Nullable(Of Decimal)
    
    '''<summary>
    '''There are no comments for UnitsInStock in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property UnitsInStock() As Global.System.Nullable(Of Short)
        Get
            Return Me._UnitsInStock
        End Get
        Set
            Me.ReportPropertyChanging("UnitsInStock")
            Me._UnitsInStock = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitsInStock")
        End Set
    End Property
    Private _UnitsInStock As Global.System.Nullable(Of Short)
    
    '''<summary>
    '''There are no comments for UnitsOnOrder in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property UnitsOnOrder() As Global.System.Nullable(Of Short)
        Get
            Return Me._UnitsOnOrder
        End Get
        Set
            Me.ReportPropertyChanging("UnitsOnOrder")
            Me._UnitsOnOrder = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitsOnOrder")
        End Set
    End Property
    Private _UnitsOnOrder As Global.System.Nullable(Of Short)
    
    #End Region
    
    #Region "Navigation Properties"
    
    '''<summary>
    '''There are no comments for Categories in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Products_Categories", "Categories"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Categories() As Categories
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Categories)("NorthwindModel.FK_Products_Categories", "Categories").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Categories)("NorthwindModel.FK_Products_Categories", "Categories").Value = value
        End Set
    End Property
    
    '''<summary>
    '''There are no comments for Categories in the schema.
    '''</summary>
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property CategoriesReference() As EntityReference(Of Categories)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Categories)("NorthwindModel.FK_Products_Categories", "Categories")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Categories)("NorthwindModel.FK_Products_Categories", "Categories", value)
            End If
        End Set
    End Property
    
    '''<summary>
    '''There are no comments for Order_Details in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Order_Details_Products", "Order_Details"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Order_Details() As EntityCollection(Of Order_Details)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Order_Details)("NorthwindModel.FK_Order_Details_Products", "Order_Details")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Order_Details)("NorthwindModel.FK_Order_Details_Products", "Order_Details", value)
            End If
        End Set
    End Property
    
    '''<summary>
    '''There are no comments for Suppliers in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Products_Suppliers", "Suppliers"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Suppliers() As Suppliers
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Suppliers)("NorthwindModel.FK_Products_Suppliers", "Suppliers").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Suppliers)("NorthwindModel.FK_Products_Suppliers", "Suppliers").Value = value
        End Set
    End Property
    
    '''<summary>
    '''There are no comments for Suppliers in the schema.
    '''</summary>
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property SuppliersReference() As EntityReference(Of Suppliers)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Suppliers)("NorthwindModel.FK_Products_Suppliers", "Suppliers")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Suppliers)("NorthwindModel.FK_Products_Suppliers", "Suppliers", value)
            End If
        End Set
    End Property
    
    #End Region
End Class

'''<summary>
'''There are no comments for Region in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Region"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class Region
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new Region object.
    '''</summary>
    '''<param name="regionDescription">Initial value of RegionDescription.</param>
    '''<param name="regionID">Initial value of RegionID.</param>
    Public Shared Function CreateRegion(ByVal regionDescription As String, ByVal regionID As Integer) As Region
        Dim newRegion As New Region()
        newRegion.RegionDescription = regionDescription
        newRegion.RegionID = regionID
        Return newRegion
    End Function
    
    #End Region
    
    #Region "Primitive Properties"
    
    '''<summary>
    '''There are no comments for RegionDescription in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property RegionDescription() As String
        Get
            Return Me._RegionDescription
        End Get
        Set
            Me.ReportPropertyChanging("RegionDescription")
            Me._RegionDescription = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("RegionDescription")
        End Set
    End Property
    Private _RegionDescription As String
    
    '''<summary>
    '''There are no comments for RegionID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property RegionID() As Integer
        Get
            Return Me._RegionID
        End Get
        Set
            Me.ReportPropertyChanging("RegionID")
            Me._RegionID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("RegionID")
        End Set
    End Property
    Private _RegionID As Integer
    
    #End Region
    
    #Region "Navigation Properties"
    
    '''<summary>
    '''There are no comments for Territories in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Territories_Region", "Territories"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Territories() As EntityCollection(Of Territories)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Territories)("NorthwindModel.FK_Territories_Region", "Territories")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Territories)("NorthwindModel.FK_Territories_Region", "Territories", value)
            End If
        End Set
    End Property
    
    #End Region
End Class

'''<summary>
'''There are no comments for Shippers in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Shippers"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class Shippers
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new Shippers object.
    '''</summary>
    '''<param name="companyName">Initial value of CompanyName.</param>
    '''<param name="shipperID">Initial value of ShipperID.</param>
    Public Shared Function CreateShippers(ByVal companyName As String, ByVal shipperID As Integer) As Shippers
        Dim newShippers As New Shippers()
        newShippers.CompanyName = companyName
        newShippers.ShipperID = shipperID
        Return newShippers
    End Function
    
    #End Region
    
    #Region "Primitive Properties"
    
    '''<summary>
    '''There are no comments for CompanyName in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property CompanyName() As String
        Get
            Return Me._CompanyName
        End Get
        Set
            Me.ReportPropertyChanging("CompanyName")
            Me._CompanyName = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("CompanyName")
        End Set
    End Property
    Private _CompanyName As String
    
    '''<summary>
    '''There are no comments for Phone in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Phone() As String
        Get
            Return Me._Phone
        End Get
        Set
            Me.ReportPropertyChanging("Phone")
            Me._Phone = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Phone")
        End Set
    End Property
    Private _Phone As String
    
    '''<summary>
    '''There are no comments for ShipperID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property ShipperID() As Integer
        Get
            Return Me._ShipperID
        End Get
        Set
            Me.ReportPropertyChanging("ShipperID")
            Me._ShipperID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ShipperID")
        End Set
    End Property
    Private _ShipperID As Integer
    
    #End Region
    
    #Region "Navigation Properties"
    
    '''<summary>
    '''There are no comments for Orders in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Orders_Shippers", "Orders"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Orders() As EntityCollection(Of Orders)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Orders)("NorthwindModel.FK_Orders_Shippers", "Orders")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Orders)("NorthwindModel.FK_Orders_Shippers", "Orders", value)
            End If
        End Set
    End Property
    
    #End Region
End Class

'''<summary>
'''There are no comments for Suppliers in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Suppliers"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class Suppliers
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new Suppliers object.
    '''</summary>
    '''<param name="companyName">Initial value of CompanyName.</param>
    '''<param name="supplierID">Initial value of SupplierID.</param>
    Public Shared Function CreateSuppliers(ByVal companyName As String, ByVal supplierID As Integer) As Suppliers
        Dim newSuppliers As New Suppliers()
        newSuppliers.CompanyName = companyName
        newSuppliers.SupplierID = supplierID
        Return newSuppliers
    End Function
    
    #End Region
    
    #Region "Primitive Properties"
    
    '''<summary>
    '''There are no comments for Address in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Address() As String
        Get
            Return Me._Address
        End Get
        Set
            Me.ReportPropertyChanging("Address")
            Me._Address = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Address")
        End Set
    End Property
    Private _Address As String
    
    '''<summary>
    '''There are no comments for City in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property City() As String
        Get
            Return Me._City
        End Get
        Set
            Me.ReportPropertyChanging("City")
            Me._City = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("City")
        End Set
    End Property
    Private _City As String
    
    '''<summary>
    '''There are no comments for CompanyName in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property CompanyName() As String
        Get
            Return Me._CompanyName
        End Get
        Set
            Me.ReportPropertyChanging("CompanyName")
            Me._CompanyName = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("CompanyName")
        End Set
    End Property
    Private _CompanyName As String
    
    '''<summary>
    '''There are no comments for ContactName in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property ContactName() As String
        Get
            Return Me._ContactName
        End Get
        Set
            Me.ReportPropertyChanging("ContactName")
            Me._ContactName = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ContactName")
        End Set
    End Property
    Private _ContactName As String
    
    '''<summary>
    '''There are no comments for ContactTitle in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property ContactTitle() As String
        Get
            Return Me._ContactTitle
        End Get
        Set
            Me.ReportPropertyChanging("ContactTitle")
            Me._ContactTitle = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ContactTitle")
        End Set
    End Property
    Private _ContactTitle As String
    
    '''<summary>
    '''There are no comments for Country in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Country() As String
        Get
            Return Me._Country
        End Get
        Set
            Me.ReportPropertyChanging("Country")
            Me._Country = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Country")
        End Set
    End Property
    Private _Country As String
    
    '''<summary>
    '''There are no comments for Fax in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Fax() As String
        Get
            Return Me._Fax
        End Get
        Set
            Me.ReportPropertyChanging("Fax")
            Me._Fax = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Fax")
        End Set
    End Property
    Private _Fax As String
    
    '''<summary>
    '''There are no comments for HomePage in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property HomePage() As String
        Get
            Return Me._HomePage
        End Get
        Set
            Me.ReportPropertyChanging("HomePage")
            Me._HomePage = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("HomePage")
        End Set
    End Property
    Private _HomePage As String
    
    '''<summary>
    '''There are no comments for Phone in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Phone() As String
        Get
            Return Me._Phone
        End Get
        Set
            Me.ReportPropertyChanging("Phone")
            Me._Phone = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Phone")
        End Set
    End Property
    Private _Phone As String
    
    '''<summary>
    '''There are no comments for PostalCode in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property PostalCode() As String
        Get
            Return Me._PostalCode
        End Get
        Set
            Me.ReportPropertyChanging("PostalCode")
            Me._PostalCode = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("PostalCode")
        End Set
    End Property
    Private _PostalCode As String
    
    '''<summary>
    '''There are no comments for Region in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Region() As String
        Get
            Return Me._Region
        End Get
        Set
            Me.ReportPropertyChanging("Region")
            Me._Region = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Region")
        End Set
    End Property
    Private _Region As String
    
    '''<summary>
    '''There are no comments for SupplierID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property SupplierID() As Integer
        Get
            Return Me._SupplierID
        End Get
        Set
            Me.ReportPropertyChanging("SupplierID")
            Me._SupplierID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("SupplierID")
        End Set
    End Property
    Private _SupplierID As Integer
    
    #End Region
    
    #Region "Navigation Properties"
    
    '''<summary>
    '''There are no comments for Products in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Products_Suppliers", "Products"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Products() As EntityCollection(Of Products)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Products)("NorthwindModel.FK_Products_Suppliers", "Products")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Products)("NorthwindModel.FK_Products_Suppliers", "Products", value)
            End If
        End Set
    End Property
    
    #End Region
End Class

'''<summary>
'''There are no comments for Territories in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Territories"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class Territories
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new Territories object.
    '''</summary>
    '''<param name="territoryDescription">Initial value of TerritoryDescription.</param>
    '''<param name="territoryID">Initial value of TerritoryID.</param>
    Public Shared Function CreateTerritories(ByVal territoryDescription As String, ByVal territoryID As String) As Territories
        Dim newTerritories As New Territories()
        newTerritories.TerritoryDescription = territoryDescription
        newTerritories.TerritoryID = territoryID
        Return newTerritories
    End Function
    
    #End Region
    
    #Region "Primitive Properties"
    
    '''<summary>
    '''There are no comments for TerritoryDescription in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property TerritoryDescription() As String
        Get
            Return Me._TerritoryDescription
        End Get
        Set
            Me.ReportPropertyChanging("TerritoryDescription")
            Me._TerritoryDescription = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("TerritoryDescription")
        End Set
    End Property
    Private _TerritoryDescription As String
    
    '''<summary>
    '''There are no comments for TerritoryID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property TerritoryID() As String
        Get
            Return Me._TerritoryID
        End Get
        Set
            Me.ReportPropertyChanging("TerritoryID")
            Me._TerritoryID = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("TerritoryID")
        End Set
    End Property
    Private _TerritoryID As String
    
    #End Region
    
    #Region "Navigation Properties"
    
    '''<summary>
    '''There are no comments for Region in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Territories_Region", "Region"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Region() As Region
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Region)("NorthwindModel.FK_Territories_Region", "Region").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Region)("NorthwindModel.FK_Territories_Region", "Region").Value = value
        End Set
    End Property
    
    '''<summary>
    '''There are no comments for Region in the schema.
    '''</summary>
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property RegionReference() As EntityReference(Of Region)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Region)("NorthwindModel.FK_Territories_Region", "Region")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Region)("NorthwindModel.FK_Territories_Region", "Region", value)
            End If
        End Set
    End Property
    
    '''<summary>
    '''There are no comments for Employees in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "EmployeeTerritories", "Employees"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Employees() As EntityCollection(Of Employees)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Employees)("NorthwindModel.EmployeeTerritories", "Employees")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Employees)("NorthwindModel.EmployeeTerritories", "Employees", value)
            End If
        End Set
    End Property
    
    #End Region
End Class
