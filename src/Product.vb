' Maps one product row to an Entity Framework entity: scalar properties hold the columns, and
' navigation properties reach the related category, supplier and order details through the
' entity's RelationshipManager. Every scalar setter brackets its store with ReportPropertyChanging
' and ReportPropertyChanged, so the change tracker and any PropertyChanged listeners see each
' write. The key setter also skips writes that don't change the value. CreateProduct fills the
' three non-nullable columns. The attributes tie each member to the northwndModel conceptual model
' and to DataContract serialization.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


''' <summary>
''' IsReference:=True makes the data contract serializer keep object identity. A product reached
''' twice through related entities is written once, and a cycle such as product to supplier and back
''' doesn't recurse forever.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="northwndModel", Name:="Product"), _
 Serializable()> _
<DataContract(IsReference:=True)> _
Public Class Product
    Inherits EntityObject

    #Region "Factory Method"
	
    '''<summary>
    ''' Create a new Product object.
    '''</summary>
    '''<param name="productID">Initial value of the ProductID property.</param>
    '''<param name="productName">Initial value of the ProductName property.</param>
    '''<param name="discontinued">Initial value of the Discontinued property.</param>
    Public Shared Function CreateProduct(ByVal productID As Global.System.Int32, ByVal productName As Global.System.String, ByVal discontinued As Global.System.Boolean) As Product
        ' Values go through the property setters rather than straight into the fields, so the
        ' nullability check in SetValidValue runs here. A Nothing productName therefore raises the
        ' same exception a later assignment would.
        Dim product As New Product()
        ' Because _ProductID starts at 0, CreateProduct(0, ...) skips the key setter's body
        ' entirely. CreateProduct(17, ...) reports a change from 0 to 17.
        product.ProductID = productID
        product.ProductName = productName
        product.Discontinued = discontinued
        Return product
    End Function

    #End Region

    #Region "Primitive Properties"
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false), _
     DataMember()> _
    Public Property ProductID() As Integer
        Get
            Return Me._ProductID
        End Get
        Set
            ' Only a real change is reported. The tracker refuses key edits on an attached entity,
            ' so this guard lets code re-assign the current key without error.
            If (Me._ProductID <> Value) Then
                Me.ReportPropertyChanging("ProductID")
                Me._ProductID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("ProductID")
            End If
        End Set
    End Property
    Private _ProductID As Integer
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), _
     DataMember()> _
    Public Property ProductName() As String
        Get
            Return Me._ProductName
        End Get
        Set
            ' Unlike the key, this setter reports even when the new name equals the old one.
            Me.ReportPropertyChanging("ProductName")
            ' The false argument marks the column non-nullable, so SetValidValue throws on
            ' Nothing. The field keeps its previous value because the throw comes before the
            ' assignment, although the changing notice has already gone out.
            Me._ProductName = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("ProductName")
        End Set
    End Property
    Private _ProductName As String
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()> _
    Public Property SupplierID() As System.Nullable(Of Integer)
        Get
            Return Me._SupplierID
        End Get
        Set
            Me.ReportPropertyChanging("SupplierID")
            ' Storing a supplier number here doesn't touch the Supplier navigation property in
            ' this class; the two are written independently.
            Me._SupplierID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("SupplierID")
        End Set
    End Property
    Private _SupplierID As System.Nullable(Of Integer)
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()> _
    Public Property CategoryID() As System.Nullable(Of Integer)
        Get
            Return Me._CategoryID
        End Get
        Set
            Me.ReportPropertyChanging("CategoryID")
            Me._CategoryID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("CategoryID")
        End Set
    End Property
    Private _CategoryID As System.Nullable(Of Integer)
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()> _
    Public Property QuantityPerUnit() As String
        Get
            Return Me._QuantityPerUnit
        End Get
        Set
            Me.ReportPropertyChanging("QuantityPerUnit")
            ' True allows Nothing, matching IsNullable:=true in the attribute; keep the two in
            ' step if the column's nullability changes.
            Me._QuantityPerUnit = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("QuantityPerUnit")
        End Set
    End Property
    Private _QuantityPerUnit As String
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()> _
    Public Property UnitPrice() As System.Nullable(Of Decimal)
        Get
            Return Me._UnitPrice
        End Get
        Set
            Me.ReportPropertyChanging("UnitPrice")
            ' Nothing means no price is recorded, which is distinct from a stored price of 0.
            Me._UnitPrice = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitPrice")
        End Set
    End Property
    Private _UnitPrice As System.Nullable(Of Decimal)
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()> _
    Public Property UnitsInStock() As System.Nullable(Of Short)
        Get
            Return Me._UnitsInStock
        End Get
        Set
            Me.ReportPropertyChanging("UnitsInStock")
            ' Short caps stock counts at 32767. Assigning 40000 from an Integer fails with an
            ' overflow in the conversion, before this setter runs.
            Me._UnitsInStock = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitsInStock")
        End Set
    End Property
    Private _UnitsInStock As System.Nullable(Of Short)
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()> _
    Public Property UnitsOnOrder() As System.Nullable(Of Short)
        Get
            Return Me._UnitsOnOrder
        End Get
        Set
            Me.ReportPropertyChanging("UnitsOnOrder")
            Me._UnitsOnOrder = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitsOnOrder")
        End Set
    End Property
    Private _UnitsOnOrder As System.Nullable(Of Short)
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()> _
    Public Property ReorderLevel() As System.Nullable(Of Short)
        Get
            Return Me._ReorderLevel
        End Get
        Set
            Me.ReportPropertyChanging("ReorderLevel")
            Me._ReorderLevel = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ReorderLevel")
        End Set
    End Property
    Private _ReorderLevel As System.Nullable(Of Short)
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), _
     DataMember()> _
    Public Property Discontinued() As Boolean
        Get
            Return Me._Discontinued
        End Get
        Set
            Me.ReportPropertyChanging("Discontinued")
            ' Discontinued is a plain Boolean, so a product built with New reads False until set;
            ' CreateProduct always supplies it.
            Me._Discontinued = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Discontinued")
        End Set
    End Property
    Private _Discontinued As Boolean

    #End Region

    #Region "Navigation Properties"
	
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("northwndModel", "FK_Products_Categories", "Categories")>  _
    Public Property Category() As Category
        Get
            ' Reads through the relationship manager by relationship name and target role. Value
            ' can be Nothing when no category is attached or the reference hasn't been loaded yet.
            ' Callers that need it can load it via CategoryReference first.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Category)("northwndModel.FK_Products_Categories", "Categories").Value
        End Get
        Set
            ' Assigning Nothing clears the association rather than being ignored, unlike the
            ' CategoryReference setter.
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Category)("northwndModel.FK_Products_Categories", "Categories").Value = value
        End Set
    End Property
	
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property CategoryReference() As EntityReference(Of Category)
        Get
            ' Exposes the EntityReference itself so callers can call Load or check IsLoaded. The
            ' Category property above reads and writes this same reference's Value.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Category)("northwndModel.FK_Products_Categories", "Categories")
        End Get
        Set
            ' With DataMember on this property, the serializer assigns through this setter.
            ' Nothing is ignored; any other reference is installed by InitializeRelatedReference.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Category)("northwndModel.FK_Products_Categories", "Categories", value)
            End If
        End Set
    End Property
	
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("northwndModel", "FK_Order_Details_Products", "Order_Details")>  _
    Public Property Order_Details() As EntityCollection(Of Order_Detail)
        Get
            ' Returns the live collection for the order-detail end of the relationship. Adding or
            ' removing items changes the association, and the collection holds only what has been
            ' loaded or attached.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Order_Detail)("northwndModel.FK_Order_Details_Products", "Order_Details")
        End Get
        Set
            ' Nothing is skipped, leaving the current collection in place; any other collection is
            ' handed to InitializeRelatedCollection.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Order_Detail)("northwndModel.FK_Order_Details_Products", "Order_Details", value)
            End If
        End Set
    End Property
	
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("northwndModel", "FK_Products_Suppliers", "Suppliers")>  _
    Public Property Supplier() As Supplier
        Get
            ' Same reference-reading pattern as Category, keyed by the products-to-suppliers
            ' relationship with Suppliers as the target role.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Supplier)("northwndModel.FK_Products_Suppliers", "Suppliers").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Supplier)("northwndModel.FK_Products_Suppliers", "Suppliers").Value = value
        End Set
    End Property
	
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property SupplierReference() As EntityReference(Of Supplier)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Supplier)("northwndModel.FK_Products_Suppliers", "Suppliers")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                ' Like CategoryReference, ignores Nothing and otherwise hands the reference to the
                ' relationship manager.
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Supplier)("northwndModel.FK_Products_Suppliers", "Suppliers", value)
            End If
        End Set
    End Property

    #End Region

End Class
