' Maps a region row to an Entity Framework entity with a string key and a required description,
' both written through change-reporting setters; CreateRegion sets them in that order.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization


<EdmEntityTypeAttribute(NamespaceName:="northwndModel", Name:="Region"), _
 Serializable()> _
<DataContract(IsReference:=True)> _
Public Class Region
    Inherits EntityObject

    #Region "Factory Method"
	
    '''<summary>
    ''' Create a new Region object.
    '''</summary>
    '''<param name="regionID">Initial value of the RegionID property.</param>
    '''<param name="regionDescription">Initial value of the RegionDescription property.</param>
    Public Shared Function CreateRegion(ByVal regionID As Global.System.String, ByVal regionDescription As Global.System.String) As Region
        Dim region As New Region()
        region.RegionID = regionID
        region.RegionDescription = regionDescription
        Return region
    End Function

    #End Region

    #Region "Primitive Properties"
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false), _
     DataMember()> _
    Public Property RegionID() As String
        Get
            Return Me._RegionID
        End Get
        Set
            ' VB's <> on strings treats Nothing like an empty string. On a new Region, assigning
            ' Nothing compares equal and skips the body, leaving the field Nothing without running
            ' the non-null check below.
            If (Me._RegionID <> Value) Then
                Me.ReportPropertyChanging("RegionID")
                Me._RegionID = StructuralObject.SetValidValue(value, false)
                Me.ReportPropertyChanged("RegionID")
            End If
        End Set
    End Property
    Private _RegionID As String
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), _
     DataMember()> _
    Public Property RegionDescription() As String
        Get
            Return Me._RegionDescription
        End Get
        Set
            Me.ReportPropertyChanging("RegionDescription")
            ' The false argument rejects Nothing with an exception, raised after the changing
            ' notice has already gone out.
            Me._RegionDescription = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("RegionDescription")
        End Set
    End Property
    Private _RegionDescription As String

    #End Region


End Class
