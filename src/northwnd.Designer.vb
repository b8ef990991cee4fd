Option Strict On
Option Explicit On
Imports System
Imports System.ComponentModel
Imports System.Data.EntityClient
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization
<Assembly: EdmSchemaAttribute()>
<Assembly: EdmRelationshipAttribute("northwndModel", "FK_Products_Categories", "Categories", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.ZeroOrOne, GetType(Category), "Products", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Product), True)>
<Assembly: EdmRelationshipAttribute("northwndModel", "FK_Products_Suppliers", "Suppliers", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.ZeroOrOne, GetType(Supplier), "Products", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Product), True)>
<Assembly: EdmRelationshipAttribute("northwndModel", "FK_Order_Details_Orders", "Orders", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.One, GetType(Order), "Order_Details", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Order_Detail), True)>
<Assembly: EdmRelationshipAttribute("northwndModel", "FK_Order_Details_Products", "Products", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.One, GetType(Product), "Order_Details", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Order_Detail), True)>
<Assembly: EdmRelationshipAttribute("northwndModel", "FK_Orders_Employees", "Employees", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.ZeroOrOne, GetType(Employee), "Orders", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Order), True)>
<Assembly: EdmRelationshipAttribute("northwndModel", "FK_Orders_Shippers", "Shippers", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.ZeroOrOne, GetType(Shipper), "Orders", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Order), True)>
<Assembly: EdmRelationshipAttribute("northwndModel", "FK_Employees_Employees", "Employees", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.ZeroOrOne, GetType(Employee), "Employees1", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Employee), True)>
<Assembly: EdmRelationshipAttribute("northwndModel", "CustomerCustomerDemo", "Customers", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Customer), "CustomerDemographics", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.Many, GetType(CustomerDemographic), False)>
<Assembly: EdmRelationshipAttribute("northwndModel", "EmployeeTerritories", "Employees", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Employee), "Territories", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Territory), False)>
Public Class northwindEntities
    Inherits ObjectContext

    Public Sub New()
        MyBase.New("name=northwindEntities", "northwindEntities")
        Me.ContextOptions.LazyLoadingEnabled = true
    End Sub

    Public Sub New(ByVal connectionString As String)
        MyBase.New(connectionString, "northwindEntities")
        Me.ContextOptions.LazyLoadingEnabled = true
    End Sub

    Public Sub New(ByVal connection As EntityConnection)
        MyBase.New(connection, "northwindEntities")
        Me.ContextOptions.LazyLoadingEnabled = true
    End Sub


    Public ReadOnly Property Categories As ObjectSet(Of Category)
        Get
            If (Me._Categories Is Nothing) Then
                Me._Categories = MyBase.CreateObjectSet(Of Category)("Categories")
            End If
            Return Me._Categories
        End Get
    End Property
    Private _Categories As ObjectSet(Of Category)
    Public ReadOnly Property CustomerDemographics As ObjectSet(Of CustomerDemographic)
        Get
            If (Me._CustomerDemographics Is Nothing) Then
                Me._CustomerDemographics = MyBase.CreateObjectSet(Of CustomerDemographic)("CustomerDemographics")
            End If
            Return Me._CustomerDemographics
        End Get
    End Property
    Private _CustomerDemographics As ObjectSet(Of CustomerDemographic)
    Public ReadOnly Property Customers As ObjectSet(Of Customer)
        Get
            If (Me._Customers Is Nothing) Then
                Me._Customers = MyBase.CreateObjectSet(Of Customer)("Customers")
            End If
            Return Me._Customers
        End Get
    End Property
    Private _Customers As ObjectSet(Of Customer)
    Public ReadOnly Property Employees As ObjectSet(Of Employee)
        Get
            If (Me._Employees Is Nothing) Then
                Me._Employees = MyBase.CreateObjectSet(Of Employee)("Employees")
            End If
            Return Me._Employees
        End Get
    End Property
    Private _Employees As ObjectSet(Of Employee)
    Public ReadOnly Property Order_Details As ObjectSet(Of Order_Detail)
        Get
            If (Me._Order_Details Is Nothing) Then
                Me._Order_Details = MyBase.CreateObjectSet(Of Order_Detail)("Order_Details")
            End If
            Return Me._Order_Details
        End Get
    End Property
    Private _Order_Details As ObjectSet(Of Order_Detail)
    Public ReadOnly Property Orders As ObjectSet(Of Order)
        Get
            If (Me._Orders Is Nothing) Then
                Me._Orders = MyBase.CreateObjectSet(Of Order)("Orders")
            End If
            Return Me._Orders
        End Get
    End Property
    Private _Orders As ObjectSet(Of Order)
    Public ReadOnly Property Products As ObjectSet(Of Product)
        Get
            If (Me._Products Is Nothing) Then
                Me._Products = MyBase.CreateObjectSet(Of Product)("Products")
            End If
            Return Me._Products
        End Get
    End Property
    Private _Products As ObjectSet(Of Product)
    Public ReadOnly Property Regions As ObjectSet(Of Region)
        Get
            If (Me._Regions Is Nothing) Then
                Me._Regions = MyBase.CreateObjectSet(Of Region)("Regions")
            End If
            Return Me._Regions
        End Get
    End Property
    Private _Regions As ObjectSet(Of Region)
    Public ReadOnly Property Shippers As ObjectSet(Of Shipper)
        Get
            If (Me._Shippers Is Nothing) Then
                Me._Shippers = MyBase.CreateObjectSet(Of Shipper)("Shippers")
            End If
            Return Me._Shippers
        End Get
    End Property
    Private _Shippers As ObjectSet(Of Shipper)
    Public ReadOnly Property Suppliers As ObjectSet(Of Supplier)
        Get
            If (Me._Suppliers Is Nothing) Then
                Me._Suppliers = MyBase.CreateObjectSet(Of Supplier)("Suppliers")
            End If
            Return Me._Suppliers
        End Get
    End Property
    Private _Suppliers As ObjectSet(Of Supplier)
    Public ReadOnly Property sysdiagrams As ObjectSet(Of sysdiagram)
        Get
            If (Me._sysdiagrams Is Nothing) Then
                Me._sysdiagrams = MyBase.CreateObjectSet(Of sysdiagram)("sysdiagrams")
            End If
            Return Me._sysdiagrams
        End Get
    End Property
    Private _sysdiagrams As ObjectSet(Of sysdiagram)
    Public ReadOnly Property Territories As ObjectSet(Of Territory)
        Get
            If (Me._Territories Is Nothing) Then
                Me._Territories = MyBase.CreateObjectSet(Of Territory)("Territories")
            End If
            Return Me._Territories
        End Get
    End Property
    Private _Territories As ObjectSet(Of Territory)

    Public Sub AddToCategories(ByVal category As Category)
        MyBase.AddObject("Categories", category)
    End Sub

    Public Sub AddToCustomerDemographics(ByVal customerDemographic As CustomerDemographic)
        MyBase.AddObject("CustomerDemographics", customerDemographic)
    End Sub

    Public Sub AddToCustomers(ByVal customer As Customer)
        MyBase.AddObject("Customers", customer)
    End Sub

    Public Sub AddToEmployees(ByVal employee As Employee)
        MyBase.AddObject("Employees", employee)
    End Sub

    Public Sub AddToOrder_Details(ByVal order_Detail As Order_Detail)
        MyBase.AddObject("Order_Details", order_Detail)
    End Sub

    Public Sub AddToOrders(ByVal order As Order)
        MyBase.AddObject("Orders", order)
    End Sub

    Public Sub AddToProducts(ByVal product As Product)
        MyBase.AddObject("Products", product)
    End Sub

    Public Sub AddToRegions(ByVal region As Region)
        MyBase.AddObject("Regions", region)
    End Sub

    Public Sub AddToShippers(ByVal shipper As Shipper)
        MyBase.AddObject("Shippers", shipper)
    End Sub

    Public Sub AddToSuppliers(ByVal supplier As Supplier)
        MyBase.AddObject("Suppliers", supplier)
    End Sub

    Public Sub AddTosysdiagrams(ByVal sysdiagram As sysdiagram)
        MyBase.AddObject("sysdiagrams", sysdiagram)
    End Sub

    Public Sub AddToTerritories(ByVal territory As Territory)
        MyBase.AddObject("Territories", territory)
    End Sub

End Class

<EdmEntityTypeAttribute(NamespaceName:="northwndModel", Name:="Category"), Serializable(), _
 DataContractAttribute(IsReference:=True)> _
Public Class Category
    Inherits EntityObject

    Public Shared Function CreateCategory(ByVal categoryID As Int32, ByVal categoryName As String) As Category
        Dim newCategory As New Category()
        newCategory.CategoryID = categoryID
        newCategory.CategoryName = categoryName
        Return newCategory
    End Function

    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false), DataMemberAttribute()> _
    Public Property CategoryID As Int32
        Get
            Return Me._CategoryID
        End Get
        Set(ByVal value As Int32)
            If (Me._CategoryID <> value) Then
                Me.ReportPropertyChanging("CategoryID")
                Me._CategoryID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("CategoryID")
            End If
        End Set
    End Property
    Private _CategoryID As Int32

    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), DataMemberAttribute()> _
    Public Property CategoryName As String
        Get
            Return Me._CategoryName
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("CategoryName")
            Me._CategoryName = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("CategoryName")
        End Set
    End Property
    Private _CategoryName As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()> _
    Public Property Description As String
        Get
            Return Me._Description
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Description")
            Me._Description = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Description")
        End Set
    End Property
    Private _Description As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()> _
    Public Property Picture As Byte()
        Get
            Return StructuralObject.GetValidValue(Me._Picture)
        End Get
        Set(ByVal value As Byte())
            Me.ReportPropertyChanging("Picture")
            Me._Picture = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Picture")
        End Set
    End Property
    Private _Picture As Byte()

    <XmlIgnoreAttribute(), SoapIgnoreAttribute(), DataMemberAttribute(), _
     EdmRelationshipNavigationPropertyAttribute("northwndModel", "FK_Products_Categories", "Products")> _
    Public Property Products As EntityCollection(Of Product)
        Get
            Return DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Product)("northwndModel.FK_Products_Categories", "Products")
        End Get
        Set(ByVal value As EntityCollection(Of Product))
            If (Not (value) Is Nothing) Then
                DirectCast(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Product)("northwndModel.FK_Products_Categories", "Products", value)
            End If
        End Set
    End Property

End Class

<EdmEntityTypeAttribute(NamespaceName:="northwndModel", Name:="Customer"), Serializable(), _
 DataContractAttribute(IsReference:=True)> _
Public Class Customer
    Inherits EntityObject

    Public Shared Function CreateCustomer(ByVal customerID As String, ByVal companyName As String) As Customer
        Dim newCustomer As New Customer()
        newCustomer.CustomerID = customerID
        newCustomer.CompanyName = companyName
        Return newCustomer
    End Function

    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false), DataMemberAttribute()> _
    Public Property CustomerID As String
        Get
            Return Me._CustomerID
        End Get
        Set(ByVal value As String)
            If (Me._CustomerID <> value) Then
                Me.ReportPropertyChanging("CustomerID")
                Me._CustomerID = StructuralObject.SetValidValue(value, false)
                Me.ReportPropertyChanged("CustomerID")
            End If
        End Set
    End Property
    Private _CustomerID As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), DataMemberAttribute()> _
    Public Property CompanyName As String
        Get
            Return Me._CompanyName
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("CompanyName")
            Me._CompanyName = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("CompanyName")
        End Set
    End Property
    Private _CompanyName As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()> _
    Public Property ContactName As String
        Get
            Return Me._ContactName
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("ContactName")
            Me._ContactName = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ContactName")
        End Set
    End Property
    Private _ContactName As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()> _
    Public Property ContactTitle As String
        Get
            Return Me._ContactTitle
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("ContactTitle")
            Me._ContactTitle = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ContactTitle")
        End Set
    End Property
    Private _ContactTitle As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()> _
    Public Property Address As String
        Get
            Return Me._Address
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Address")
            Me._Address = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Address")
        End Set
    End Property
    Private _Address As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()> _
    Public Property City As String
        Get
            Return Me._City
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("City")
            Me._City = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("City")
        End Set
    End Property
    Private _City As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()> _
    Public Property Region As String
        Get
            Return Me._Region
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Region")
            Me._Region = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Region")
        End Set
    End Property
    Private _Region As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()> _
    Public Property PostalCode As String
        Get
            Return Me._PostalCode
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("PostalCode")
            Me._PostalCode = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("PostalCode")
        End Set
    End Property
    Private _PostalCode As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()> _
    Public Property Country As String
        Get
            Return Me._Country
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Country")
            Me._Country = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Country")
        End Set
    End Property
    Private _Country As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()> _
    Public Property Phone As String
        Get
            Return Me._Phone
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Phone")
            Me._Phone = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Phone")
        End Set
    End Property
    Private _Phone As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()> _
    Public Property Fax As String
        Get
            Return Me._Fax
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Fax")
            Me._Fax = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Fax")
        End Set
    End Property
    Private _Fax As String

    <EdmRelationshipNavigationPropertyAttribute("northwndModel", "CustomerCustomerDemo", "CustomerDemographics"), XmlIgnoreAttribute(), _
     SoapIgnoreAttribute(), DataMemberAttribute()> _
    Public Property CustomerDemographics As EntityCollection(Of CustomerDemographic)
        Get
            Return DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of CustomerDemographic)("northwndModel.CustomerCustomerDemo", "CustomerDemographics")
        End Get
        Set(ByVal value As EntityCollection(Of CustomerDemographic))
            If (Not (value) Is Nothing) Then
                DirectCast(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of CustomerDemographic)("northwndModel.CustomerCustomerDemo", "CustomerDemographics", value)
            End If
        End Set
    End Property

End Class

<EdmEntityTypeAttribute(NamespaceName:="northwndModel", Name:="CustomerDemographic"), Serializable(), _
 DataContractAttribute(IsReference:=True)> _
Public Class CustomerDemographic
    Inherits EntityObject

    Public Shared Function CreateCustomerDemographic(ByVal customerTypeID As String) As CustomerDemographic
        Dim newCustomerDemographic As New CustomerDemographic()
        newCustomerDemographic.CustomerTypeID = customerTypeID
        Return newCustomerDemographic
    End Function

    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false), DataMemberAttribute()> _
    Public Property CustomerTypeID As String
        Get
            Return Me._CustomerTypeID
        End Get
        Set(ByVal value As String)
            If (Me._CustomerTypeID <> value) Then
                Me.ReportPropertyChanging("CustomerTypeID")
                Me._CustomerTypeID = StructuralObject.SetValidValue(value, false)
                Me.ReportPropertyChanged("CustomerTypeID")
            End If
        End Set
    End Property
    Private _CustomerTypeID As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()> _
    Public Property CustomerDesc As String
        Get
            Return Me._CustomerDesc
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("CustomerDesc")
            Me._CustomerDesc = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("CustomerDesc")
        End Set
    End Property
    Private _CustomerDesc As String

    <XmlIgnoreAttribute(), SoapIgnoreAttribute(), DataMemberAttribute(), _
     EdmRelationshipNavigationPropertyAttribute("northwndModel", "CustomerCustomerDemo", "Customers")> _
    Public Property Customers As EntityCollection(Of Customer)
        Get
            Return DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Customer)("northwndModel.CustomerCustomerDemo", "Customers")
        End Get
        Set(ByVal value As EntityCollection(Of Customer))
            If (Not (value) Is Nothing) Then
                DirectCast(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Customer)("northwndModel.CustomerCustomerDemo", "Customers", value)
            End If
        End Set
    End Property

End Class
