''' <summary>The rules of the setters: required members, key members and change reports.</summary>
Public Class RequiredValueTests

    <Fact>
    Public Sub RequiredMembersRefuseNothingThroughSettersAndFactories()
        Assert.Throws(Of ConstraintException)(Function() Product.CreateProduct(0, Nothing, False))
        Dim chai = Product.CreateProduct(0, "Chai", False)
        Assert.Throws(Of ConstraintException)(Sub() chai.ProductName = Nothing)
        Assert.Equal("Chai", chai.ProductName)
        ' QuantityPerUnit is optional, so Nothing is accepted without an exception.
        chai.QuantityPerUnit = Nothing

        Assert.Throws(Of ConstraintException)(Function() Category.CreateCategory(0, Nothing))
        Assert.Throws(Of ConstraintException)(Function() Customer.CreateCustomer("ALFKI", Nothing))
        Assert.Throws(Of ConstraintException)(Function() Employee.CreateEmployee(0, Nothing, "Nancy"))
        Assert.Throws(Of ConstraintException)(Function() Employee.CreateEmployee(0, "Davolio", Nothing))
        Assert.Throws(Of ConstraintException)(Function() Region.CreateRegion("1", Nothing))
        Assert.Throws(Of ConstraintException)(Function() Shipper.CreateShipper(0, Nothing))
        Assert.Throws(Of ConstraintException)(Function() Supplier.CreateSupplier(0, Nothing))
        Assert.Throws(Of ConstraintException)(Function() sysdiagram.Createsysdiagram(Nothing, 1, 0))
        Assert.Throws(Of ConstraintException)(Function() Territory.CreateTerritory("01581", Nothing, "1"))
        Assert.Throws(Of ConstraintException)(Function() Territory.CreateTerritory("01581", "Westboro", Nothing))
        Dim alfki = Customer.CreateCustomer("ALFKI", "Alfreds Futterkiste")
        ' Key members are required too: string keys given by the factories refuse Nothing like any
        ' other required member.
        Assert.Throws(Of ConstraintException)(Sub() alfki.CustomerID = Nothing)
        Dim demographic = CustomerDemographic.CreateCustomerDemographic("GOLD")
        Assert.Throws(Of ConstraintException)(Sub() demographic.CustomerTypeID = Nothing)
        Dim eastern = Region.CreateRegion("1", "Eastern")
        Assert.Throws(Of ConstraintException)(Sub() eastern.RegionID = Nothing)
    End Sub

    ''' <summary>
    ''' Every key member of every loaded row is written back with its own value. The test expects no
    ''' PropertyChanged and no state change from that, while an ordinary setter given its own value
    ''' still reports a change.
    ''' </summary>
    <Fact>
    Public Sub KeySettersGivenTheHeldValueRaiseNoChangeAndOtherSettersAlwaysDo()
        Dim connectionString = TestStore.CreateDatabase()
        SampleGraph.Save(connectionString)

        Using context As New northwindEntities(connectionString)
            Dim changed As New List(Of String)
            Dim rows As New List(Of Objects.DataClasses.EntityObject)
            rows.AddRange(context.Categories) : rows.AddRange(context.CustomerDemographics) : rows.AddRange(context.Customers)
            rows.AddRange(context.Employees) : rows.AddRange(context.Order_Details) : rows.AddRange(context.Orders)
            rows.AddRange(context.Products) : rows.AddRange(context.Regions) : rows.AddRange(context.Shippers)
            rows.AddRange(context.Suppliers) : rows.AddRange(context.sysdiagrams) : rows.AddRange(context.Territories)
            For Each row In rows
                ' One handler shared by all rows collects property names, so any report from any
                ' row shows up in changed.
                AddHandler row.PropertyChanged, Sub(sender, e) changed.Add(e.PropertyName)
                ' EntityKeyValues names each key member, and reflection reads and writes back that
                ' member's value. A key of several members has each member visited.
                For Each member In row.EntityKey.EntityKeyValues
                    Dim keyProperty = row.GetType().GetProperty(member.Key)
                    keyProperty.SetValue(row, keyProperty.GetValue(row))
                Next
            Next
            Assert.Empty(changed)
            Assert.All(rows, Sub(row) Assert.Equal(EntityState.Unchanged, row.EntityState))

            Dim chai = context.Products.Single(Function(p) p.ProductName = "Chai")
            ' Same value as held, yet a non-key setter still reports ProductName and marks the
            ' entity Modified.
            chai.ProductName = chai.ProductName
            Assert.Equal({"ProductName"}, changed)
            Assert.Equal(EntityState.Modified, chai.EntityState)
        End Using
    End Sub

End Class
