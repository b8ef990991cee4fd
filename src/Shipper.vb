' Maps a shipper row to an Entity Framework entity holding an integer key, a required company name
' and an optional phone. It also exposes the collection of orders that reference the shipper.
' Scalar setters report each change to the change tracker. The orders collection is reached
' through the relationship manager by relationship and role name.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


<EdmEntityTypeAttribute(NamespaceName:="northwndModel", Name:="Shipper"), _
 Serializable()> _
<DataContract(IsReference:=True)> _
Public Class Shipper
    Inherits EntityObject

    #Region "Factory Method"
	
    '''<summary>
    ''' Create a new Shipper object.
    '''</summary>
    '''<param name="shipperID">Initial value of the ShipperID property.</param>
    '''<param name="companyName">Initial value of the CompanyName property.</param>
    Public Shared Function CreateShipper(ByVal shipperID As Global.System.Int32, ByVal companyName As Global.System.String) As Shipper
        ' CreateShipper covers only the non-nullable columns; Phone stays Nothing until assigned.
        Dim shipper As New Shipper()
        shipper.ShipperID = shipperID
        shipper.CompanyName = companyName
        Return shipper
    End Function

    #End Region

    #Region "Primitive Properties"
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false), _
     DataMember()> _
    Public Property ShipperID() As Integer
        Get
            Return Me._ShipperID
        End Get
        Set
            ' A shipper created with ID 0 never reports a key change, because the field already
            ' holds 0 and the comparison finds no difference.
            If (Me._ShipperID <> Value) Then
                Me.ReportPropertyChanging("ShipperID")
                Me._ShipperID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("ShipperID")
            End If
        End Set
    End Property
    Private _ShipperID As Integer
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), _
     DataMember()> _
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
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()> _
    Public Property Phone() As String
        Get
            Return Me._Phone
        End Get
        Set
            Me.ReportPropertyChanging("Phone")
            ' Passing true accepts Nothing, which is how an absent phone number is stored.
            Me._Phone = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Phone")
        End Set
    End Property
    Private _Phone As String

    #End Region

    #Region "Navigation Properties"
	
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("northwndModel", "FK_Orders_Shippers", "Orders")>  _
    Public Property Orders() As EntityCollection(Of Order)
        Get
            ' The relationship string must match the model's association name exactly, including
            ' the northwndModel prefix, or the manager can't resolve the collection.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Order)("northwndModel.FK_Orders_Shippers", "Orders")
        End Get
        Set
            ' Nothing is skipped, so the current orders collection stays attached; any other value
            ' replaces it through InitializeRelatedCollection.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Order)("northwndModel.FK_Orders_Shippers", "Orders", value)
            End If
        End Set
    End Property

    #End Region

End Class
