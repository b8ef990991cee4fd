' Maps a diagram row to an Entity Framework entity: a name, an owning principal number, an integer
' key, an optional version number and an optional binary definition. The key is diagram_id, not
' name, so only diagram_id's setter skips same-value writes. Every other setter reports each
' assignment to the change tracker. Createsysdiagram fills the three non-nullable columns.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


<EdmEntityTypeAttribute(NamespaceName:="northwndModel", Name:="sysdiagram"), _
 Serializable()> _
<DataContract(IsReference:=True)> _
Public Class sysdiagram
    Inherits EntityObject

    #Region "Factory Method"
	
    '''<summary>
    ''' Create a new sysdiagram object.
    '''</summary>
    '''<param name="name">Initial value of the name property.</param>
    '''<param name="principal_id">Initial value of the principal_id property.</param>
    '''<param name="diagram_id">Initial value of the diagram_id property.</param>
    Public Shared Function Createsysdiagram(ByVal name As Global.System.String, ByVal principal_id As Global.System.Int32, ByVal diagram_id As Global.System.Int32) As sysdiagram
        ' The local variable shares the class name; the member accesses below resolve against this
        ' instance, not the type.
        Dim sysdiagram As New sysdiagram()
        ' name is set first and rejects Nothing; if it throws, principal_id and diagram_id are
        ' never assigned.
        sysdiagram.name = name
        sysdiagram.principal_id = principal_id
        sysdiagram.diagram_id = diagram_id
        Return sysdiagram
    End Function

    #End Region

    #Region "Primitive Properties"
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), _
     DataMember()> _
    Public Property name() As String
        Get
            Return Me._name
        End Get
        Set
            Me.ReportPropertyChanging("name")
            Me._name = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("name")
        End Set
    End Property
    Private _name As String
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), _
     DataMember()> _
    Public Property principal_id() As Integer
        Get
            Return Me._principal_id
        End Get
        Set
            Me.ReportPropertyChanging("principal_id")
            ' principal_id is an ordinary Integer column here, reported on every assignment even
            ' when unchanged.
            Me._principal_id = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("principal_id")
        End Set
    End Property
    Private _principal_id As Integer
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false), _
     DataMember()> _
    Public Property diagram_id() As Integer
        Get
            Return Me._diagram_id
        End Get
        Set
            ' Key guard: Createsysdiagram(..., 0) leaves the field at its starting 0 without
            ' reporting, while any other ID is reported once.
            If (Me._diagram_id <> Value) Then
                Me.ReportPropertyChanging("diagram_id")
                Me._diagram_id = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("diagram_id")
            End If
        End Set
    End Property
    Private _diagram_id As Integer
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()> _
    Public Property version() As System.Nullable(Of Integer)
        Get
            Return Me._version
        End Get
        Set
            Me.ReportPropertyChanging("version")
            ' Nothing here means no version is recorded, and 0 is a distinct stored value.
            Me._version = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("version")
        End Set
    End Property
    Private _version As System.Nullable(Of Integer)
	
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), _
     DataMember()> _
    Public Property definition() As Byte()
        Get
            ' The getter passes the array through StructuralObject.GetValidValue instead of
            ' returning the field directly, the only getter in these entities that does so.
            Return StructuralObject.GetValidValue(Me._definition)
        End Get
        Set
            Me.ReportPropertyChanging("definition")
            ' True accepts Nothing, so a diagram row may carry no definition at all.
            Me._definition = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("definition")
        End Set
    End Property
    Private _definition As Byte()

    #End Region


End Class
