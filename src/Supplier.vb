' Maps a supplier row to an Entity Framework entity: an integer key, a required company name, ten
' optional contact and address strings, and the collection of products supplied. Each scalar
' setter calls ReportPropertyChanging, validates through StructuralObject.SetValidValue, then
' calls ReportPropertyChanged; the key setter skips unchanged values. The Products collection here
' and Product's Supplier reference are the two ends of the same products-to-suppliers
' relationship, reached through each entity's relationship manager.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


<EdmEntityTypeAttribute(NamespaceName:="northwndModel", Name:="Supplier"), _
 Serializable()> _
<DataContract(IsReference:=True)> _
Public Class Supplier
    Inherits EntityObject

    #Region "Factory Method"
	
    '''<summary>
    ''' Create a new Supplier object.
    '''</summary>
    '''<param name="supplierID">Initial value of the SupplierID property.</param>
    '''<param name="companyName">Initial value of the CompanyName property.</param>
    Public Shared Function CreateSupplier(ByVal supplierID As Global.System.Int32, ByVal companyName As Global.System.String) As Supplier
        ' Only SupplierID and CompanyName are required, so the factory takes just those, and every
        ' contact field starts as Nothing.
        Dim supplier As New Supplier()
        supplier.SupplierID = supplierID
        supplier.CompanyName = companyName
        Return supplier
    End Function

    #End Region

    #Region "Primitive Properties"
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false), _
     DataMember()> _
    Public Property SupplierID() As Integer
        Get
            Return Me._SupplierID
        End Get
        Set
            ' Setting SupplierID to 5 twice reports once: the second assignment finds 5 already
            ' stored and does nothing.
            If (Me._SupplierID <> Value) Then
                Me.ReportPropertyChanging("SupplierID")
                Me._SupplierID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("SupplierID")
            End If
        End Set
    End Property
    Private _SupplierID As Integer
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), _
     DataMember()> _
    Public Property CompanyName() As String
        Get
            Return Me._CompanyName
        End Get
        Set
            ' Reported unconditionally, so assigning the same company name still marks the
            ' property as changed in the tracker.
            Me.ReportPropertyChanging("CompanyName")
            ' A Nothing company name throws here, matching IsNullable:=false on the attribute.
            Me._CompanyName = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("CompanyName")
        End Set
    End Property
    Private _CompanyName As String
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()> _
    Public Property ContactName() As String
        Get
            Return Me._ContactName
        End Get
        Set
            Me.ReportPropertyChanging("ContactName")
            ' True lets ContactName hold Nothing; every string property from ContactTitle through
            ' HomePage below is set the same way.
            Me._ContactName = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ContactName")
        End Set
    End Property
    Private _ContactName As String
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()> _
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
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()> _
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
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()> _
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
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()> _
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
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()> _
    Public Property PostalCode() As String
        Get
            Return Me._PostalCode
        End Get
        Set
            Me.ReportPropertyChanging("PostalCode")
            ' PostalCode is stored as text, so codes with leading zeros or letters keep their
            ' exact form.
            Me._PostalCode = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("PostalCode")
        End Set
    End Property
    Private _PostalCode As String
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()> _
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
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()> _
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
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()> _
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
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()> _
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

    #End Region

    #Region "Navigation Properties"
	
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("northwndModel", "FK_Products_Suppliers", "Products")>  _
    Public Property Products() As EntityCollection(Of Product)
        Get
            ' Returns the supplier end of the relationship whose other end is Product.Supplier.
            ' Adding a product here and setting that product's Supplier act on the same
            ' association.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Product)("northwndModel.FK_Products_Suppliers", "Products")
        End Get
        Set
            ' Nothing leaves the current collection in place; any other collection is installed
            ' through InitializeRelatedCollection.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Product)("northwndModel.FK_Products_Suppliers", "Products", value)
            End If
        End Set
    End Property

    #End Region

End Class
