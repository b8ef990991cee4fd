' Maps a territory row to an Entity Framework entity with a string key, a required description and
' a required region ID. It also exposes the employees linked through the EmployeeTerritories
' relationship. CreateTerritory sets all three required strings, and each setter reports to the
' change tracker. RegionID is the only link to a region in this class: a plain string with no
' navigation property, so keeping it consistent with a Region row rests on the caller and the
' store.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


<EdmEntityTypeAttribute(NamespaceName:="northwndModel", Name:="Territory"), _
 Serializable()> _
<DataContract(IsReference:=True)> _
Public Class Territory
    Inherits EntityObject

    #Region "Factory Method"
	
    '''<summary>
    ''' Create a new Territory object.
    '''</summary>
    '''<param name="territoryID">Initial value of the TerritoryID property.</param>
    '''<param name="territoryDescription">Initial value of the TerritoryDescription property.</param>
    '''<param name="regionID">Initial value of the RegionID property.</param>
    Public Shared Function CreateTerritory(ByVal territoryID As Global.System.String, ByVal territoryDescription As Global.System.String, ByVal regionID As Global.System.String) As Territory
        Dim territory As New Territory()
        territory.TerritoryID = territoryID
        territory.TerritoryDescription = territoryDescription
        ' RegionID goes through the same non-null check as the other two, so CreateTerritory
        ' throws for a Nothing region ID. When that happens, the territory's ID and description
        ' have already been set on the discarded object.
        territory.RegionID = regionID
        Return territory
    End Function

    #End Region

    #Region "Primitive Properties"
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false), _
     DataMember()> _
    Public Property TerritoryID() As String
        Get
            Return Me._TerritoryID
        End Get
        Set
            ' A new Territory's key field starts as Nothing, and VB compares Nothing equal to an
            ' empty string. Assigning either one therefore leaves the setter body unrun and
            ' reports nothing.
            If (Me._TerritoryID <> Value) Then
                Me.ReportPropertyChanging("TerritoryID")
                Me._TerritoryID = StructuralObject.SetValidValue(value, false)
                Me.ReportPropertyChanged("TerritoryID")
            End If
        End Set
    End Property
    Private _TerritoryID As String
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), _
     DataMember()> _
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
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), _
     DataMember()> _
    Public Property RegionID() As String
        Get
            Return Me._RegionID
        End Get
        Set
            ' There's no same-value guard here because RegionID isn't part of the key, so every
            ' reassignment is reported.
            Me.ReportPropertyChanging("RegionID")
            Me._RegionID = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("RegionID")
        End Set
    End Property
    Private _RegionID As String

    #End Region

    #Region "Navigation Properties"
	
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("northwndModel", "EmployeeTerritories", "Employees")>  _
    Public Property Employees() As EntityCollection(Of Employee)
        Get
            ' The collection is keyed by the EmployeeTerritories association and the Employees
            ' role. Unlike the other relationships in these entities, its name carries no FK_
            ' prefix, and the string must match the model exactly.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Employee)("northwndModel.EmployeeTerritories", "Employees")
        End Get
        Set
            ' Nothing is ignored, so the current employee collection stays attached; any other
            ' value replaces it.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Employee)("northwndModel.EmployeeTerritories", "Employees", value)
            End If
        End Set
    End Property

    #End Region

End Class
