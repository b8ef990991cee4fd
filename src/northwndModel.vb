' Defines three Entity Framework entity classes for the northwndModel conceptual model: Employee,
' Order and Order_Detail. Each derives from EntityObject, so an ObjectContext can track, load and
' save it. Scalar columns live in private fields behind properties. Each setter wraps its write in
' ReportPropertyChanging and ReportPropertyChanged, so the change tracker records the old value
' before it is replaced, and StructuralObject.SetValidValue applies the column's nullability.
' Navigation properties have no fields; they ask the RelationshipManager for a related end by
' association name and role, so both sides of an association such as FK_Orders_Employees resolve
' to one relationship. A shared Create function on each class builds a detached instance with
' every non-nullable property filled in.
Imports System.ComponentModel
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

''' <summary>
''' Entity for one employee row, keyed only by EmployeeID. DataContract with IsReference:=True makes
''' the DataContractSerializer write each shared object once and refer back to it. That matters
''' because Employee1 with Employees1, and Orders with Order.Employee, form reference cycles that
''' the serializer can only write when references are preserved.
''' </summary>
<Serializable(),
 System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="northwndModel", Name:="Employee"),
 System.Runtime.Serialization.DataContractAttribute(IsReference:=True)>
Public Class Employee
    Inherits System.Data.Objects.DataClasses.EntityObject
    '''<summary>
    ''' Create a new Employee object.
    '''</summary>
    '''<param name="employeeID">Initial value of the EmployeeID property.</param>
    '''<param name="lastName">Initial value of the LastName property.</param>
    '''<param name="firstName">Initial value of the FirstName property.</param>
    Public Shared Function CreateEmployee(employeeID As Global.System.Int32, lastName As Global.System.String, firstName As Global.System.String) As Employee
        ' The new object starts detached, with every field at its type default (0 for the key,
        ' Nothing for strings and nullables), so these setters run with no context attached.
        Dim newEmployee As New Employee()
        ' Because _EmployeeID already holds 0, CreateEmployee(0, ...) skips the key setter's body
        ' and reports nothing. CreateEmployee(5, ...) reports a change from 0 to 5.
        newEmployee.EmployeeID = employeeID
        ' LastName and FirstName are the only non-nullable strings, so a Nothing argument here
        ' makes SetValidValue throw a ConstraintException and the function returns no employee.
        newEmployee.LastName = lastName
        newEmployee.FirstName = firstName
        ' The result is still detached; it is saved only after the caller adds it to a context.
        Return newEmployee
    End Function
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false), DataMemberAttribute()>
    Public Property EmployeeID() As Global.System.Int32
        Get
            Return Me._EmployeeID
        End Get
        Set(ByVal value As Global.System.Int32)
            ' The equality guard means assigning the current key sends no notification. For a
            ' tracked entity, the change tracker refuses any reported change to a key property, so
            ' only a real key change reaches it.
            If (Me._EmployeeID <> value) Then
                ' Changing must be reported before the field is written so the tracker can capture
                ' the old value. Changed is reported afterwards, and only after the field holds
                ' the new value.
                Me.ReportPropertyChanging("EmployeeID")
                Me._EmployeeID = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("EmployeeID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the key; it holds 0 until the setter assigns a different value.
    ''' </summary>
    Private _EmployeeID As Global.System.Int32
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), DataMemberAttribute()>
    Public Property LastName() As Global.System.String
        Get
            Return Me._LastName
        End Get
        Set(ByVal value As Global.System.String)
            ' Unlike the key, this setter has no equality check: assigning the same text again
            ' still reports changing and changed.
            Me.ReportPropertyChanging("LastName")
            ' The false flag matches IsNullable:=false on this property. A Nothing value throws a
            ' ConstraintException after ReportPropertyChanging has already run, and the field
            ' keeps its previous value.
            Me._LastName = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("LastName")
        End Set
    End Property
    Private _LastName As Global.System.String
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), DataMemberAttribute()>
    Public Property FirstName() As Global.System.String
        Get
            Return Me._FirstName
        End Get
        Set(ByVal value As Global.System.String)
            Me.ReportPropertyChanging("FirstName")
            ' Same rule as LastName: with the false flag, a Nothing first name throws instead of
            ' being stored.
            Me._FirstName = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("FirstName")
        End Set
    End Property
    Private _FirstName As Global.System.String
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property Title() As Global.System.String
        Get
            Return Me._Title
        End Get
        Set(ByVal value As Global.System.String)
            Me.ReportPropertyChanging("Title")
            ' The true flag matches IsNullable:=true, so Nothing is accepted and clears the title.
            Me._Title = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Title")
        End Set
    End Property
    Private _Title As Global.System.String
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property TitleOfCourtesy() As Global.System.String
        Get
            Return Me._TitleOfCourtesy
        End Get
        Set(ByVal value As Global.System.String)
            Me.ReportPropertyChanging("TitleOfCourtesy")
            ' The optional strings that follow use the same pattern as Title: flag true, change
            ' reported on every assignment, and no length or format check in this class.
            Me._TitleOfCourtesy = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("TitleOfCourtesy")
        End Set
    End Property
    Private _TitleOfCourtesy As Global.System.String
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property BirthDate() As Global.System.Nullable(Of Global.System.DateTime)
        Get
            Return Me._BirthDate
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.DateTime))
            Me.ReportPropertyChanging("BirthDate")
            ' Nullable(Of DateTime) already expresses absence, so this SetValidValue overload
            ' takes no flag, and assigning Nothing clears the date.
            Me._BirthDate = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("BirthDate")
        End Set
    End Property
    Private _BirthDate As Global.System.Nullable(Of Global.System.DateTime)
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property HireDate() As Global.System.Nullable(Of Global.System.DateTime)
        Get
            Return Me._HireDate
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.DateTime))
            Me.ReportPropertyChanging("HireDate")
            ' HireDate is stored independently of BirthDate; nothing in this class checks the
            ' order of the two dates.
            Me._HireDate = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("HireDate")
        End Set
    End Property
    Private _HireDate As Global.System.Nullable(Of Global.System.DateTime)
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property Address() As Global.System.String
        Get
            Return Me._Address
        End Get
        Set(ByVal value As Global.System.String)
            Me.ReportPropertyChanging("Address")
            Me._Address = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Address")
        End Set
    End Property
    Private _Address As Global.System.String
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property City() As Global.System.String
        Get
            Return Me._City
        End Get
        Set(ByVal value As Global.System.String)
            Me.ReportPropertyChanging("City")
            Me._City = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("City")
        End Set
    End Property
    Private _City As Global.System.String
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property Region() As Global.System.String
        Get
            Return Me._Region
        End Get
        Set(ByVal value As Global.System.String)
            Me.ReportPropertyChanging("Region")
            ' A plain text column; no navigation property in this class links it to another
            ' entity.
            Me._Region = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Region")
        End Set
    End Property
    Private _Region As Global.System.String
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property PostalCode() As Global.System.String
        Get
            Return Me._PostalCode
        End Get
        Set(ByVal value As Global.System.String)
            Me.ReportPropertyChanging("PostalCode")
            Me._PostalCode = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("PostalCode")
        End Set
    End Property
    Private _PostalCode As Global.System.String
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property Country() As Global.System.String
        Get
            Return Me._Country
        End Get
        Set(ByVal value As Global.System.String)
            Me.ReportPropertyChanging("Country")
            Me._Country = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Country")
        End Set
    End Property
    Private _Country As Global.System.String
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property HomePhone() As Global.System.String
        Get
            Return Me._HomePhone
        End Get
        Set(ByVal value As Global.System.String)
            Me.ReportPropertyChanging("HomePhone")
            Me._HomePhone = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("HomePhone")
        End Set
    End Property
    Private _HomePhone As Global.System.String
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property Extension() As Global.System.String
        Get
            Return Me._Extension
        End Get
        Set(ByVal value As Global.System.String)
            Me.ReportPropertyChanging("Extension")
            ' Extension is kept as text, so leading zeros or non-digit characters are stored
            ' exactly as given.
            Me._Extension = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Extension")
        End Set
    End Property
    Private _Extension As Global.System.String
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property Photo() As Global.System.Byte()
        Get
            ' Photo is the only property whose getter passes its field through
            ' StructuralObject.GetValidValue; every other getter returns its field directly.
            Return Global.System.Data.Objects.DataClasses.StructuralObject.GetValidValue(Me._Photo)
        End Get
        Set(ByVal value As Global.System.Byte())
            Me.ReportPropertyChanging("Photo")
            ' A byte array is a reference type, so the true flag is what allows Nothing for an
            ' employee with no photo.
            Me._Photo = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Photo")
        End Set
    End Property
    ''' <summary>
    ''' Holds the raw picture bytes; this class applies no size limit.
    ''' </summary>
    Private _Photo As Global.System.Byte()
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property Notes() As Global.System.String
        Get
            Return Me._Notes
        End Get
        Set(ByVal value As Global.System.String)
            Me.ReportPropertyChanging("Notes")
            Me._Notes = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Notes")
        End Set
    End Property
    Private _Notes As Global.System.String
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property ReportsTo() As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._ReportsTo
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.Int32))
            Me.ReportPropertyChanging("ReportsTo")
            ' ReportsTo is a plain nullable Int32. Employee1 and Employee1Reference below go
            ' through the relationship manager, and nothing in this class copies a value between
            ' ReportsTo and them.
            Me._ReportsTo = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ReportsTo")
        End Set
    End Property
    ''' <summary>
    ''' Nothing means no value is stored. A value such as 2 is only a number here; this class does
    ''' not check that employee 2 exists.
    ''' </summary>
    Private _ReportsTo As Global.System.Nullable(Of Global.System.Int32)
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property PhotoPath() As Global.System.String
        Get
            Return Me._PhotoPath
        End Get
        Set(ByVal value As Global.System.String)
            Me.ReportPropertyChanging("PhotoPath")
            Me._PhotoPath = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("PhotoPath")
        End Set
    End Property
    Private _PhotoPath As Global.System.String
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmRelationshipNavigationPropertyAttribute("northwndModel", "FK_Employees_Employees", "Employees1"), DataMemberAttribute(), XmlIgnoreAttribute(), SoapIgnoreAttribute()>
    Public Property Employees1() As Global.System.Data.Objects.DataClasses.EntityCollection(Of Employee)
        Get
            ' Employees1 is the many end of the self-association FK_Employees_Employees. The
            ' relationship manager owns the collection, so the property has no field and each read
            ' asks the manager by association and role name.
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Employee)("northwndModel.FK_Employees_Employees", "Employees1")
        End Get
        Set(ByVal value As Global.System.Data.Objects.DataClasses.EntityCollection(Of Employee))
            ' Assigning Nothing is ignored rather than clearing the collection. Only a non-Nothing
            ' collection reaches InitializeRelatedCollection, which is how a deserializer, guided
            ' by DataMember, restores this end.
            If (Not (value) Is Nothing) Then
                CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Employee)("northwndModel.FK_Employees_Employees", "Employees1", value)
            End If
        End Set
    End Property
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmRelationshipNavigationPropertyAttribute("northwndModel", "FK_Employees_Employees", "Employees"), DataMemberAttribute(), XmlIgnoreAttribute(), SoapIgnoreAttribute()>
    Public Property Employee1() As Employee
        Get
            ' Employee1 reads the single Employees end of the same association that Employees1
            ' reads from the other side. If employee A's Employee1 is B, then A belongs to B's
            ' Employees1.
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Employee)("northwndModel.FK_Employees_Employees", "Employees").Value
        End Get
        Set(ByVal value As Employee)
            ' No Nothing guard here: assigning Nothing sets the reference's Value to Nothing,
            ' which removes the relationship instead of being ignored.
            CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Employee)("northwndModel.FK_Employees_Employees", "Employees").Value = value
        End Set
    End Property
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <BrowsableAttribute(false), DataMemberAttribute()>
    Public Property Employee1Reference() As Global.System.Data.Objects.DataClasses.EntityReference(Of Employee)
        Get
            ' Returns the EntityReference itself rather than the employee, so callers can Load or
            ' inspect it without reading Value. The association and role strings must match
            ' Employee1's, or the two properties would address different ends.
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Employee)("northwndModel.FK_Employees_Employees", "Employees")
        End Get
        Set(ByVal value As Global.System.Data.Objects.DataClasses.EntityReference(Of Employee))
            ' Same Nothing guard as the collection setters. A non-Nothing reference goes to
            ' InitializeRelatedReference, which is used when the object is rebuilt by a
            ' serializer.
            If (Not (value) Is Nothing) Then
                CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Employee)("northwndModel.FK_Employees_Employees", "Employees", value)
            End If
        End Set
    End Property
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmRelationshipNavigationPropertyAttribute("northwndModel", "FK_Orders_Employees", "Orders"), DataMemberAttribute(), XmlIgnoreAttribute(), SoapIgnoreAttribute()>
    Public Property Orders() As Global.System.Data.Objects.DataClasses.EntityCollection(Of Order)
        Get
            ' Orders is the many end of FK_Orders_Employees; Order.Employee and
            ' Order.EmployeeReference use the other end, named Employees.
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Order)("northwndModel.FK_Orders_Employees", "Orders")
        End Get
        Set(ByVal value As Global.System.Data.Objects.DataClasses.EntityCollection(Of Order))
            If (Not (value) Is Nothing) Then
                CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Order)("northwndModel.FK_Orders_Employees", "Orders", value)
            End If
        End Set
    End Property
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmRelationshipNavigationPropertyAttribute("northwndModel", "EmployeeTerritories", "Territories"), DataMemberAttribute(), XmlIgnoreAttribute(), SoapIgnoreAttribute()>
    Public Property Territories() As Global.System.Data.Objects.DataClasses.EntityCollection(Of Territory)
        Get
            ' EmployeeTerritories links many employees to many territories, and this end returns
            ' the Territory side.
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Territory)("northwndModel.EmployeeTerritories", "Territories")
        End Get
        Set(ByVal value As Global.System.Data.Objects.DataClasses.EntityCollection(Of Territory))
            If (Not (value) Is Nothing) Then
                ' Ignored when Nothing, like the other collection setters.
                CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Territory)("northwndModel.EmployeeTerritories", "Territories", value)
            End If
        End Set
    End Property
End Class

''' <summary>
''' Entity for one order, keyed by OrderID. Its employee, shipper and detail lines are reached
''' through the relationship manager, while CustomerID, EmployeeID and ShipVia are kept as plain
''' nullable scalars beside those links.
''' </summary>
<Serializable(),
 System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="northwndModel", Name:="Order"),
 System.Runtime.Serialization.DataContractAttribute(IsReference:=True)>
Public Class Order
    Inherits System.Data.Objects.DataClasses.EntityObject

    '''<summary>
    ''' Create a new Order object.
    '''</summary>
    '''<param name="orderID">Initial value of the OrderID property.</param>
    Public Shared Function CreateOrder(orderID As Global.System.Int32) As Order
        ' OrderID is the only non-nullable column, so it is the only argument; every other
        ' property stays Nothing.
        Dim newOrder As New Order()
        ' Passing 0 leaves the key at its default and skips the change reports, as in
        ' CreateEmployee.
        newOrder.OrderID = orderID
        Return newOrder
    End Function
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false), DataMemberAttribute()>
    Public Property OrderID() As Global.System.Int32
        Get
            Return Me._OrderID
        End Get
        Set(ByVal value As Global.System.Int32)
            ' The same key guard as Employee: assigning the current OrderID sends no notification,
            ' so re-setting an attached order's key does not reach the tracker.
            If (Me._OrderID <> value) Then
                Me.ReportPropertyChanging("OrderID")
                Me._OrderID = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("OrderID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the key; it holds 0 until the setter assigns a different value.
    ''' </summary>
    Private _OrderID As Global.System.Int32
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property CustomerID() As Global.System.String
        Get
            Return Me._CustomerID
        End Get
        Set(ByVal value As Global.System.String)
            Me.ReportPropertyChanging("CustomerID")
            ' CustomerID is held as text and checked only for nullability; no navigation property
            ' in this class resolves it.
            Me._CustomerID = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("CustomerID")
        End Set
    End Property
    Private _CustomerID As Global.System.String
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property EmployeeID() As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._EmployeeID
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.Int32))
            Me.ReportPropertyChanging("EmployeeID")
            ' This scalar is separate from the Employee navigation property below; nothing in this
            ' class copies one into the other.
            Me._EmployeeID = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("EmployeeID")
        End Set
    End Property
    Private _EmployeeID As Global.System.Nullable(Of Global.System.Int32)
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property OrderDate() As Global.System.Nullable(Of Global.System.DateTime)
        Get
            Return Me._OrderDate
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.DateTime))
            Me.ReportPropertyChanging("OrderDate")
            ' All three dates are nullable, so an order can be stored without an order, required
            ' or shipped date, and no order between them is enforced here.
            Me._OrderDate = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("OrderDate")
        End Set
    End Property
    Private _OrderDate As Global.System.Nullable(Of Global.System.DateTime)
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property RequiredDate() As Global.System.Nullable(Of Global.System.DateTime)
        Get
            Return Me._RequiredDate
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.DateTime))
            Me.ReportPropertyChanging("RequiredDate")
            Me._RequiredDate = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("RequiredDate")
        End Set
    End Property
    Private _RequiredDate As Global.System.Nullable(Of Global.System.DateTime)
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property ShippedDate() As Global.System.Nullable(Of Global.System.DateTime)
        Get
            Return Me._ShippedDate
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.DateTime))
            Me.ReportPropertyChanging("ShippedDate")
            Me._ShippedDate = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ShippedDate")
        End Set
    End Property
    Private _ShippedDate As Global.System.Nullable(Of Global.System.DateTime)
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property ShipVia() As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._ShipVia
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.Int32))
            Me.ReportPropertyChanging("ShipVia")
            ' ShipVia is a bare nullable Int32; the Shipper property below is resolved separately
            ' through FK_Orders_Shippers.
            Me._ShipVia = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ShipVia")
        End Set
    End Property
    Private _ShipVia As Global.System.Nullable(Of Global.System.Int32)
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property Freight() As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._Freight
        End Get
        Set(ByVal value As Global.System.Nullable(Of Global.System.Decimal))
            Me.ReportPropertyChanging("Freight")
            ' Freight is Decimal, so amounts such as 32.38 are kept exactly in base ten, unlike
            ' Single or Double.
            Me._Freight = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Freight")
        End Set
    End Property
    Private _Freight As Global.System.Nullable(Of Global.System.Decimal)
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property ShipName() As Global.System.String
        Get
            Return Me._ShipName
        End Get
        Set(ByVal value As Global.System.String)
            ' The Ship* strings follow the Title pattern: Nothing allowed, and a change reported
            ' on every assignment.
            Me.ReportPropertyChanging("ShipName")
            Me._ShipName = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ShipName")
        End Set
    End Property
    Private _ShipName As Global.System.String
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property ShipAddress() As Global.System.String
        Get
            Return Me._ShipAddress
        End Get
        Set(ByVal value As Global.System.String)
            Me.ReportPropertyChanging("ShipAddress")
            Me._ShipAddress = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ShipAddress")
        End Set
    End Property
    Private _ShipAddress As Global.System.String
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property ShipCity() As Global.System.String
        Get
            Return Me._ShipCity
        End Get
        Set(ByVal value As Global.System.String)
            Me.ReportPropertyChanging("ShipCity")
            Me._ShipCity = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ShipCity")
        End Set
    End Property
    Private _ShipCity As Global.System.String
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property ShipRegion() As Global.System.String
        Get
            Return Me._ShipRegion
        End Get
        Set(ByVal value As Global.System.String)
            Me.ReportPropertyChanging("ShipRegion")
            Me._ShipRegion = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ShipRegion")
        End Set
    End Property
    Private _ShipRegion As Global.System.String
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property ShipPostalCode() As Global.System.String
        Get
            Return Me._ShipPostalCode
        End Get
        Set(ByVal value As Global.System.String)
            Me.ReportPropertyChanging("ShipPostalCode")
            Me._ShipPostalCode = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ShipPostalCode")
        End Set
    End Property
    Private _ShipPostalCode As Global.System.String
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true), DataMemberAttribute()>
    Public Property ShipCountry() As Global.System.String
        Get
            Return Me._ShipCountry
        End Get
        Set(ByVal value As Global.System.String)
            Me.ReportPropertyChanging("ShipCountry")
            Me._ShipCountry = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ShipCountry")
        End Set
    End Property
    Private _ShipCountry As Global.System.String
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmRelationshipNavigationPropertyAttribute("northwndModel", "FK_Orders_Employees", "Employees"), DataMemberAttribute(), SoapIgnoreAttribute(), XmlIgnoreAttribute()>
    Public Property Employee() As Employee
        Get
            ' Reads the Employees end of FK_Orders_Employees, the association that Employee.Orders
            ' reads from the other side.
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Employee)("northwndModel.FK_Orders_Employees", "Employees").Value
        End Get
        Set(ByVal value As Employee)
            ' The link is recorded by the relationship manager through the reference's Value, not
            ' in a field; assigning Nothing removes it.
            CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Employee)("northwndModel.FK_Orders_Employees", "Employees").Value = value
        End Set
    End Property
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <BrowsableAttribute(false), DataMemberAttribute()>
    Public Property EmployeeReference() As Global.System.Data.Objects.DataClasses.EntityReference(Of Employee)
        Get
            ' Exposes the reference object for explicit loading or for restoring after
            ' deserialization; Browsable(false) keeps it out of designer property grids.
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Employee)("northwndModel.FK_Orders_Employees", "Employees")
        End Get
        Set(ByVal value As Global.System.Data.Objects.DataClasses.EntityReference(Of Employee))
            ' Nothing is ignored; only a real reference is installed through
            ' InitializeRelatedReference.
            If (Not (value) Is Nothing) Then
                CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Employee)("northwndModel.FK_Orders_Employees", "Employees", value)
            End If
        End Set
    End Property
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmRelationshipNavigationPropertyAttribute("northwndModel", "FK_Order_Details_Orders", "Order_Details"), DataMemberAttribute(), SoapIgnoreAttribute(), XmlIgnoreAttribute()>
    Public Property Order_Details() As Global.System.Data.Objects.DataClasses.EntityCollection(Of Order_Detail)
        Get
            ' Order_Details is the many end of FK_Order_Details_Orders; Order_Detail.Order reads
            ' the Orders end of the same association.
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Order_Detail)("northwndModel.FK_Order_Details_Orders", "Order_Details")
        End Get
        Set(ByVal value As Global.System.Data.Objects.DataClasses.EntityCollection(Of Order_Detail))
            If (Not (value) Is Nothing) Then
                CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Order_Detail)("northwndModel.FK_Order_Details_Orders", "Order_Details", value)
            End If
        End Set
    End Property
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmRelationshipNavigationPropertyAttribute("northwndModel", "FK_Orders_Shippers", "Shippers"), DataMemberAttribute(), SoapIgnoreAttribute(), XmlIgnoreAttribute()>
    Public Property Shipper() As Shipper
        Get
            ' Reads the single Shippers end of FK_Orders_Shippers; ShipVia above is not consulted.
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Shipper)("northwndModel.FK_Orders_Shippers", "Shippers").Value
        End Get
        Set(ByVal value As Shipper)
            ' Like Employee, there is no Nothing guard, so assigning Nothing removes the shipper
            ' link.
            CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Shipper)("northwndModel.FK_Orders_Shippers", "Shippers").Value = value
        End Set
    End Property
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <BrowsableAttribute(false), DataMemberAttribute()>
    Public Property ShipperReference() As Global.System.Data.Objects.DataClasses.EntityReference(Of Shipper)
        Get
            ' Same association and role strings as Shipper, returning the EntityReference itself.
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Shipper)("northwndModel.FK_Orders_Shippers", "Shippers")
        End Get
        Set(ByVal value As Global.System.Data.Objects.DataClasses.EntityReference(Of Shipper))
            ' A Nothing reference is skipped rather than clearing the link.
            If (Not (value) Is Nothing) Then
                CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Shipper)("northwndModel.FK_Orders_Shippers", "Shippers", value)
            End If
        End Set
    End Property


End Class

''' <summary>
''' Entity for one line of an order. Both OrderID and ProductID carry EntityKeyProperty:=true, so
''' the pair, not either part alone, identifies the line. It links to its Order and its Product
''' through two separate associations.
''' </summary>
<Serializable(),
 System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="northwndModel", Name:="Order_Detail"),
 System.Runtime.Serialization.DataContractAttribute(IsReference:=True)>
Public Class Order_Detail
    Inherits System.Data.Objects.DataClasses.EntityObject
    '''<summary>
    ''' Create a new Order_Detail object.
    '''</summary>
    '''<param name="orderID">Initial value of the OrderID property.</param>
    '''<param name="productID">Initial value of the ProductID property.</param>
    '''<param name="unitPrice">Initial value of the UnitPrice property.</param>
    '''<param name="quantity">Initial value of the Quantity property.</param>
    '''<param name="discount">Initial value of the Discount property.</param>
    Public Shared Function CreateOrder_Detail(orderID As Global.System.Int32, productID As Global.System.Int32, unitPrice As Global.System.Decimal, quantity As Global.System.Int16, discount As Global.System.Single) As Order_Detail
        ' For example, CreateOrder_Detail(10248, 11, 14D, 12, 0F) fills all five non-nullable
        ' columns. The key is (10248, 11), so a second line for product 11 on order 10248 would
        ' share that key, while product 42 on the same order would not.
        Dim newOrderDetail As New Order_Detail()
        newOrderDetail.OrderID = orderID
        newOrderDetail.ProductID = productID
        newOrderDetail.UnitPrice = unitPrice
        ' Quantity is Int16, so only counts from -32768 to 32767 can be stored.
        newOrderDetail.Quantity = quantity
        ' Discount is a Single stored as given; this class applies no range check.
        newOrderDetail.Discount = discount
        Return newOrderDetail
    End Function
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false), DataMemberAttribute()>
    Public Property OrderID() As Global.System.Int32
        Get
            Return Me._OrderID
        End Get
        Set(ByVal value As Global.System.Int32)
            ' Key guard: assigning the current OrderID sends no notification, so the tracker sees
            ' only a real key change.
            If (Me._OrderID <> value) Then
                Me.ReportPropertyChanging("OrderID")
                Me._OrderID = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("OrderID")
            End If
        End Set
    End Property
    Private _OrderID As Global.System.Int32
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false), DataMemberAttribute()>
    Public Property ProductID() As Global.System.Int32
        Get
            Return Me._ProductID
        End Get
        Set(ByVal value As Global.System.Int32)
            ' ProductID is the second half of the composite key and gets the same equality guard
            ' as OrderID.
            If (Me._ProductID <> value) Then
                Me.ReportPropertyChanging("ProductID")
                Me._ProductID = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("ProductID")
            End If
        End Set
    End Property
    Private _ProductID As Global.System.Int32
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), DataMemberAttribute()>
    Public Property UnitPrice() As Global.System.Decimal
        Get
            Return Me._UnitPrice
        End Get
        Set(ByVal value As Global.System.Decimal)
            Me.ReportPropertyChanging("UnitPrice")
            ' UnitPrice is a non-nullable Decimal value type, so this overload takes no flag and
            ' Nothing cannot be stored.
            Me._UnitPrice = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitPrice")
        End Set
    End Property
    Private _UnitPrice As Global.System.Decimal
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), DataMemberAttribute()>
    Public Property Quantity() As Global.System.Int16
        Get
            Return Me._Quantity
        End Get
        Set(ByVal value As Global.System.Int16)
            Me.ReportPropertyChanging("Quantity")
            ' No equality check, so assigning the same quantity still reports changing and
            ' changed.
            Me._Quantity = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Quantity")
        End Set
    End Property
    Private _Quantity As Global.System.Int16
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false), DataMemberAttribute()>
    Public Property Discount() As Global.System.Single
        Get
            Return Me._Discount
        End Get
        Set(ByVal value As Global.System.Single)
            Me.ReportPropertyChanging("Discount")
            ' Like the other non-key setters, Discount reports a change on every assignment.
            Me._Discount = Global.System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Discount")
        End Set
    End Property
    Private _Discount As Global.System.Single
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmRelationshipNavigationPropertyAttribute("northwndModel", "FK_Order_Details_Orders", "Orders"), DataMemberAttribute(), XmlIgnoreAttribute(), SoapIgnoreAttribute()>
    Public Property Order() As Order
        Get
            ' Reads the Orders end of FK_Order_Details_Orders, the other side of
            ' Order.Order_Details. The key column OrderID above is a separate value, and nothing
            ' in this class copies between them.
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Order)("northwndModel.FK_Order_Details_Orders", "Orders").Value
        End Get
        Set(ByVal value As Order)
            ' Assigning Nothing removes the link to the order; the OrderID key value is left
            ' unchanged.
            CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Order)("northwndModel.FK_Order_Details_Orders", "Orders").Value = value
        End Set
    End Property
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <BrowsableAttribute(false), DataMemberAttribute()>
    Public Property OrderReference() As Global.System.Data.Objects.DataClasses.EntityReference(Of Order)
        Get
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Order)("northwndModel.FK_Order_Details_Orders", "Orders")
        End Get
        Set(ByVal value As Global.System.Data.Objects.DataClasses.EntityReference(Of Order))
            ' Only a non-Nothing reference is installed, as with the other reference setters.
            If (Not (value) Is Nothing) Then
                CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Order)("northwndModel.FK_Order_Details_Orders", "Orders", value)
            End If
        End Set
    End Property
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmRelationshipNavigationPropertyAttribute("northwndModel", "FK_Order_Details_Products", "Products"), DataMemberAttribute(), XmlIgnoreAttribute(), SoapIgnoreAttribute()>
    Public Property Product() As Product
        Get
            ' Reads the Products end of FK_Order_Details_Products; ProductID above is stored
            ' separately, and nothing in this class syncs the two.
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Product)("northwndModel.FK_Order_Details_Products", "Products").Value
        End Get
        Set(ByVal value As Product)
            ' Routes through the reference's Value, so the relationship manager records the
            ' product link; Nothing clears it.
            CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Product)("northwndModel.FK_Order_Details_Products", "Products").Value = value
        End Set
    End Property
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <BrowsableAttribute(false), DataMemberAttribute()>
    Public Property ProductReference() As Global.System.Data.Objects.DataClasses.EntityReference(Of Product)
        Get
            ' Returns the EntityReference for the product, using the same strings as Product so
            ' both address one end.
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Product)("northwndModel.FK_Order_Details_Products", "Products")
        End Get
        Set(ByVal value As Global.System.Data.Objects.DataClasses.EntityReference(Of Product))
            ' Nothing is ignored; a real reference is handed to InitializeRelatedReference.
            If (Not (value) Is Nothing) Then
                CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Product)("northwndModel.FK_Order_Details_Products", "Products", value)
            End If
        End Set
    End Property

End Class
