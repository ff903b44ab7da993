Option Strict On
Option Explicit On

Imports System
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization
Imports System.ComponentModel

<Assembly: EdmSchemaAttribute()>
<Assembly: EdmRelationshipAttribute("NorthwindModel", "FK_Products_Categories", "Categories", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.ZeroOrOne, GetType(Categories), "Products", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Products))>
<Assembly: EdmRelationshipAttribute("NorthwindModel", "CustomerCustomerDemo", "CustomerDemographics", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.Many, GetType(CustomerDemographics), "Customers", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Customers))>
<Assembly: EdmRelationshipAttribute("NorthwindModel", "FK_Orders_Customers", "Customers", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.ZeroOrOne, GetType(Customers), "Orders", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Orders))>
<Assembly: EdmRelationshipAttribute("NorthwindModel", "FK_Employees_Employees", "Employees", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.ZeroOrOne, GetType(Employees), "Employees1", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Employees))>
<Assembly: EdmRelationshipAttribute("NorthwindModel", "FK_Orders_Employees", "Employees", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.ZeroOrOne, GetType(Employees), "Orders", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Orders))>
<Assembly: EdmRelationshipAttribute("NorthwindModel", "EmployeeTerritories", "Employees", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Employees), "Territories", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Territories))>
<Assembly: EdmRelationshipAttribute("NorthwindModel", "FK_Order_Details_Orders", "Orders", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.One, GetType(Orders), "Order_Details", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Order_Details))>
<Assembly: EdmRelationshipAttribute("NorthwindModel", "FK_Order_Details_Products", "Products", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.One, GetType(Products), "Order_Details", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Order_Details))>
<Assembly: EdmRelationshipAttribute("NorthwindModel", "FK_Orders_Shippers", "Shippers", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.ZeroOrOne, GetType(Shippers), "Orders", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Orders))>
<Assembly: EdmRelationshipAttribute("NorthwindModel", "FK_Products_Suppliers", "Suppliers", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.ZeroOrOne, GetType(Suppliers), "Products", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Products))>
<Assembly: EdmRelationshipAttribute("NorthwindModel", "FK_Territories_Region", "Region", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.One, GetType(Region), "Territories", Global.System.Data.Entity.Core.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Territories))>

'''<summary>
'''The model's object context: it opens the NorthwindEntities connection and container.
'''</summary>
Partial Public Class NorthwindEntities
    Inherits ObjectContext
    
    '''<summary>
    '''Initializes a new NorthwindEntities object using the connection string named 'NorthwindEntities' in the configuration file.
    '''</summary>
    Public Sub New()
        MyBase.New("name=NorthwindEntities", "NorthwindEntities")
    End Sub
End Class

'''<summary>
'''There are no comments for Categories in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Categories"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class Categories
    Inherits EntityObject
    
    #Region "Primitive Properties"
    
    '''<summary>
    '''There are no comments for CategoryID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property CategoryID() As Integer
        Get
            Return Me._CategoryID
        End Get
        Set
            Me.ReportPropertyChanging("CategoryID")
            Me._CategoryID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("CategoryID")
        End Set
    End Property
    Private _CategoryID As Integer
    
    '''<summary>
    '''There are no comments for CategoryName in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property CategoryName() As String
        Get
            Return Me._CategoryName
        End Get
        Set
            Me.ReportPropertyChanging("CategoryName")
            Me._CategoryName = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("CategoryName")
        End Set
    End Property
    Private _CategoryName As String
    
    '''<summary>
    '''There are no comments for Description in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Description() As String
        Get
            Return Me._Description
        End Get
        Set
            Me.ReportPropertyChanging("Description")
            Me._Description = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Description")
        End Set
    End Property
    Private _Description As String
    
    '''<summary>
    '''There are no comments for Picture in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Picture() As Byte()
        Get
            Return Me._Picture
        End Get
        Set
            Me.ReportPropertyChanging("Picture")
            Me._Picture = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Picture")
        End Set
    End Property
    Private _Picture As Byte()
    
    #End Region
    
    #Region "Navigation Properties"
    
    '''<summary>
    '''There are no comments for Products in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Products_Categories", "Products"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Products() As EntityCollection(Of Products)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Products)("NorthwindModel.FK_Products_Categories", "Products")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Products)("NorthwindModel.FK_Products_Categories", "Products", value)
            End If
        End Set
    End Property
    
    #End Region
End Class

'''<summary>
'''There are no comments for CustomerDemographics in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="CustomerDemographics"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class CustomerDemographics
    Inherits EntityObject
    
    #Region "Primitive Properties"
    
    '''<summary>
    '''There are no comments for CustomerDesc in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property CustomerDesc() As String
        Get
            Return Me._CustomerDesc
        End Get
        Set
            Me.ReportPropertyChanging("CustomerDesc")
            Me._CustomerDesc = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("CustomerDesc")
        End Set
    End Property
    Private _CustomerDesc As String
    
    '''<summary>
    '''There are no comments for CustomerTypeID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property CustomerTypeID() As String
        Get
            Return Me._CustomerTypeID
        End Get
        Set
            Me.ReportPropertyChanging("CustomerTypeID")
            Me._CustomerTypeID = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("CustomerTypeID")
        End Set
    End Property
    Private _CustomerTypeID As String
    
    #End Region
    
    #Region "Navigation Properties"
    
    '''<summary>
    '''There are no comments for Customers in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "CustomerCustomerDemo", "Customers"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Customers() As EntityCollection(Of Customers)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Customers)("NorthwindModel.CustomerCustomerDemo", "Customers")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Customers)("NorthwindModel.CustomerCustomerDemo", "Customers", value)
            End If
        End Set
    End Property
    
    #End Region
End Class

'''<summary>
'''There are no comments for Customers in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Customers"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class Customers
    Inherits EntityObject
    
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
    '''There are no comments for CustomerID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property CustomerID() As String
        Get
            Return Me._CustomerID
        End Get
        Set
            Me.ReportPropertyChanging("CustomerID")
            Me._CustomerID = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("CustomerID")
        End Set
    End Property
    Private _CustomerID As String
    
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
    
    #End Region
    
    #Region "Navigation Properties"
    
    '''<summary>
    '''There are no comments for Orders in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Orders_Customers", "Orders"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Orders() As EntityCollection(Of Orders)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Orders)("NorthwindModel.FK_Orders_Customers", "Orders")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Orders)("NorthwindModel.FK_Orders_Customers", "Orders", value)
            End If
        End Set
    End Property
    
    '''<summary>
    '''There are no comments for CustomerDemographics in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "CustomerCustomerDemo", "CustomerDemographics"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property CustomerDemographics() As EntityCollection(Of CustomerDemographics)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of CustomerDemographics)("NorthwindModel.CustomerCustomerDemo", "CustomerDemographics")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of CustomerDemographics)("NorthwindModel.CustomerCustomerDemo", "CustomerDemographics", value)
            End If
        End Set
    End Property
    
    #End Region
End Class

'''<summary>
'''There are no comments for Employees in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Employees"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class Employees
    Inherits EntityObject
    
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
    '''There are no comments for BirthDate in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property BirthDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._BirthDate
        End Get
        Set
            Me.ReportPropertyChanging("BirthDate")
            Me._BirthDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("BirthDate")
        End Set
    End Property
    Private _BirthDate As Global.System.Nullable(Of Date)
    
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
    '''There are no comments for EmployeeID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property EmployeeID() As Integer
        Get
            Return Me._EmployeeID
        End Get
        Set
            Me.ReportPropertyChanging("EmployeeID")
            Me._EmployeeID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("EmployeeID")
        End Set
    End Property
    Private _EmployeeID As Integer
    
    '''<summary>
    '''There are no comments for Extension in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Extension() As String
        Get
            Return Me._Extension
        End Get
        Set
            Me.ReportPropertyChanging("Extension")
            Me._Extension = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Extension")
        End Set
    End Property
    Private _Extension As String
    
    '''<summary>
    '''There are no comments for FirstName in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property FirstName() As String
        Get
            Return Me._FirstName
        End Get
        Set
            Me.ReportPropertyChanging("FirstName")
            Me._FirstName = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("FirstName")
        End Set
    End Property
    Private _FirstName As String
    
    '''<summary>
    '''There are no comments for HireDate in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property HireDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._HireDate
        End Get
        Set
            Me.ReportPropertyChanging("HireDate")
            Me._HireDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("HireDate")
        End Set
    End Property
    Private _HireDate As Global.System.Nullable(Of Date)
    
    '''<summary>
    '''There are no comments for HomePhone in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property HomePhone() As String
        Get
            Return Me._HomePhone
        End Get
        Set
            Me.ReportPropertyChanging("HomePhone")
            Me._HomePhone = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("HomePhone")
        End Set
    End Property
    Private _HomePhone As String
    
    '''<summary>
    '''There are no comments for LastName in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property LastName() As String
        Get
            Return Me._LastName
        End Get
        Set
            Me.ReportPropertyChanging("LastName")
            Me._LastName = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("LastName")
        End Set
    End Property
    Private _LastName As String
    
    '''<summary>
    '''There are no comments for Notes in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Notes() As String
        Get
            Return Me._Notes
        End Get
        Set
            Me.ReportPropertyChanging("Notes")
            Me._Notes = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Notes")
        End Set
    End Property
    Private _Notes As String
    
    '''<summary>
    '''There are no comments for Photo in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Photo() As Byte()
        Get
            Return Me._Photo
        End Get
        Set
            Me.ReportPropertyChanging("Photo")
            Me._Photo = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Photo")
        End Set
    End Property
    Private _Photo As Byte()
    
    '''<summary>
    '''There are no comments for PhotoPath in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property PhotoPath() As String
        Get
            Return Me._PhotoPath
        End Get
        Set
            Me.ReportPropertyChanging("PhotoPath")
            Me._PhotoPath = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("PhotoPath")
        End Set
    End Property
    Private _PhotoPath As String
    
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
    '''There are no comments for Title in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Title() As String
        Get
            Return Me._Title
        End Get
        Set
            Me.ReportPropertyChanging("Title")
            Me._Title = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Title")
        End Set
    End Property
    Private _Title As String
    
    '''<summary>
    '''There are no comments for TitleOfCourtesy in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property TitleOfCourtesy() As String
        Get
            Return Me._TitleOfCourtesy
        End Get
        Set
            Me.ReportPropertyChanging("TitleOfCourtesy")
            Me._TitleOfCourtesy = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("TitleOfCourtesy")
        End Set
    End Property
    Private _TitleOfCourtesy As String
    
    #End Region
    
    #Region "Navigation Properties"
    
    '''<summary>
    '''There are no comments for Employees1 in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Employees_Employees", "Employees1"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Employees1() As EntityCollection(Of Employees)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Employees)("NorthwindModel.FK_Employees_Employees", "Employees1")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Employees)("NorthwindModel.FK_Employees_Employees", "Employees1", value)
            End If
        End Set
    End Property
    
    '''<summary>
    '''There are no comments for Employees2 in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Employees_Employees", "Employees"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Employees2() As Employees
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Employees)("NorthwindModel.FK_Employees_Employees", "Employees").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Employees)("NorthwindModel.FK_Employees_Employees", "Employees").Value = value
        End Set
    End Property
    
    '''<summary>
    '''There are no comments for Orders in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Orders_Employees", "Orders"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Orders() As EntityCollection(Of Orders)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Orders)("NorthwindModel.FK_Orders_Employees", "Orders")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Orders)("NorthwindModel.FK_Orders_Employees", "Orders", value)
            End If
        End Set
    End Property
    
    '''<summary>
    '''There are no comments for Territories in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "EmployeeTerritories", "Territories"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Territories() As EntityCollection(Of Territories)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Territories)("NorthwindModel.EmployeeTerritories", "Territories")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Territories)("NorthwindModel.EmployeeTerritories", "Territories", value)
            End If
        End Set
    End Property
    
    #End Region
End Class

'''<summary>
'''There are no comments for Order_Details in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Order_Details"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class Order_Details
    Inherits EntityObject
    
    #Region "Primitive Properties"
    
    '''<summary>
    '''There are no comments for Discount in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Discount() As Single
        Get
            Return Me._Discount
        End Get
        Set
            Me.ReportPropertyChanging("Discount")
            Me._Discount = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Discount")
        End Set
    End Property
    Private _Discount As Single
    
    '''<summary>
    '''There are no comments for OrderID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property OrderID() As Integer
        Get
            Return Me._OrderID
        End Get
        Set
            Me.ReportPropertyChanging("OrderID")
            Me._OrderID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("OrderID")
        End Set
    End Property
    Private _OrderID As Integer
    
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
    '''There are no comments for Quantity in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Quantity() As Short
        Get
            Return Me._Quantity
        End Get
        Set
            Me.ReportPropertyChanging("Quantity")
            Me._Quantity = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Quantity")
        End Set
    End Property
    Private _Quantity As Short
    
    '''<summary>
    '''There are no comments for UnitPrice in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property UnitPrice() As Decimal
        Get
            Return Me._UnitPrice
        End Get
        Set
            Me.ReportPropertyChanging("UnitPrice")
            Me._UnitPrice = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitPrice")
        End Set
    End Property
    Private _UnitPrice As Decimal
    
    #End Region
    
    #Region "Navigation Properties"
    
    '''<summary>
    '''There are no comments for Orders in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Order_Details_Orders", "Orders"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Orders() As Orders
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Orders)("NorthwindModel.FK_Order_Details_Orders", "Orders").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Orders)("NorthwindModel.FK_Order_Details_Orders", "Orders").Value = value
        End Set
    End Property
    
    '''<summary>
    '''There are no comments for Products in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Order_Details_Products", "Products"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Products() As Products
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Products)("NorthwindModel.FK_Order_Details_Products", "Products").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Products)("NorthwindModel.FK_Order_Details_Products", "Products").Value = value
        End Set
    End Property
    
    #End Region
End Class

'''<summary>
'''There are no comments for Orders in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Orders"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class Orders
    Inherits EntityObject
    
    #Region "Primitive Properties"
    
    '''<summary>
    '''There are no comments for Freight in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Freight() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._Freight
        End Get
        Set
            Me.ReportPropertyChanging("Freight")
            Me._Freight = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Freight")
        End Set
    End Property
    Private _Freight As Global.System.Nullable(Of Decimal)
    
    '''<summary>
    '''There are no comments for OrderDate in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property OrderDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._OrderDate
        End Get
        Set
            Me.ReportPropertyChanging("OrderDate")
            Me._OrderDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("OrderDate")
        End Set
    End Property
    Private _OrderDate As Global.System.Nullable(Of Date)
    
    '''<summary>
    '''There are no comments for OrderID in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property OrderID() As Integer
        Get
            Return Me._OrderID
        End Get
        Set
            Me.ReportPropertyChanging("OrderID")
            Me._OrderID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("OrderID")
        End Set
    End Property
    Private _OrderID As Integer
    
    '''<summary>
    '''There are no comments for RequiredDate in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property RequiredDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._RequiredDate
        End Get
        Set
            Me.ReportPropertyChanging("RequiredDate")
            Me._RequiredDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("RequiredDate")
        End Set
    End Property
    Private _RequiredDate As Global.System.Nullable(Of Date)
    
    '''<summary>
    '''There are no comments for ShipAddress in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property ShipAddress() As String
        Get
            Return Me._ShipAddress
        End Get
        Set
            Me.ReportPropertyChanging("ShipAddress")
            Me._ShipAddress = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ShipAddress")
        End Set
    End Property
    Private _ShipAddress As String
    
    '''<summary>
    '''There are no comments for ShipCity in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property ShipCity() As String
        Get
            Return Me._ShipCity
        End Get
        Set
            Me.ReportPropertyChanging("ShipCity")
            Me._ShipCity = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ShipCity")
        End Set
    End Property
    Private _ShipCity As String
    
    '''<summary>
    '''There are no comments for ShipCountry in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property ShipCountry() As String
        Get
            Return Me._ShipCountry
        End Get
        Set
            Me.ReportPropertyChanging("ShipCountry")
            Me._ShipCountry = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ShipCountry")
        End Set
    End Property
    Private _ShipCountry As String
    
    '''<summary>
    '''There are no comments for ShipName in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property ShipName() As String
        Get
            Return Me._ShipName
        End Get
        Set
            Me.ReportPropertyChanging("ShipName")
            Me._ShipName = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ShipName")
        End Set
    End Property
    Private _ShipName As String
    
    '''<summary>
    '''There are no comments for ShippedDate in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property ShippedDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._ShippedDate
        End Get
        Set
            Me.ReportPropertyChanging("ShippedDate")
            Me._ShippedDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ShippedDate")
        End Set
    End Property
    Private _ShippedDate As Global.System.Nullable(Of Date)
    
    '''<summary>
    '''There are no comments for ShipPostalCode in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property ShipPostalCode() As String
        Get
            Return Me._ShipPostalCode
        End Get
        Set
            Me.ReportPropertyChanging("ShipPostalCode")
            Me._ShipPostalCode = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ShipPostalCode")
        End Set
    End Property
    Private _ShipPostalCode As String
    
    '''<summary>
    '''There are no comments for ShipRegion in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property ShipRegion() As String
        Get
            Return Me._ShipRegion
        End Get
        Set
            Me.ReportPropertyChanging("ShipRegion")
            Me._ShipRegion = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ShipRegion")
        End Set
    End Property
    Private _ShipRegion As String
    
    #End Region
    
    #Region "Navigation Properties"
    
    '''<summary>
    '''There are no comments for Customers in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Orders_Customers", "Customers"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Customers() As Customers
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Customers)("NorthwindModel.FK_Orders_Customers", "Customers").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Customers)("NorthwindModel.FK_Orders_Customers", "Customers").Value = value
        End Set
    End Property
    
    '''<summary>
    '''There are no comments for Employees in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Orders_Employees", "Employees"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Employees() As Employees
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Employees)("NorthwindModel.FK_Orders_Employees", "Employees").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Employees)("NorthwindModel.FK_Orders_Employees", "Employees").Value = value
        End Set
    End Property
    
    '''<summary>
    '''There are no comments for Order_Details in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Order_Details_Orders", "Order_Details"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Order_Details() As EntityCollection(Of Order_Details)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Order_Details)("NorthwindModel.FK_Order_Details_Orders", "Order_Details")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Order_Details)("NorthwindModel.FK_Order_Details_Orders", "Order_Details", value)
            End If
        End Set
    End Property
    
    '''<summary>
    '''There are no comments for Shippers in the schema.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Orders_Shippers", "Shippers"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Shippers() As Shippers
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Shippers)("NorthwindModel.FK_Orders_Shippers", "Shippers").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Shippers)("NorthwindModel.FK_Orders_Shippers", "Shippers").Value = value
        End Set
    End Property
    
    #End Region
End Class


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
