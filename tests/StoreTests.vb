''' <summary>Adding, querying, changing and deleting rows of the twelve entity sets.</summary>
Public Class StoreTests

    ''' <summary>
    ''' Every entity is created with key 0. After SaveChanges, each store-generated key must be
    ''' positive, differ within a set, and match what a fresh context reads.
    ''' </summary>
    <Fact>
    Public Sub AddsARowToEverySetAndTakesTheKeysThatTheStoreGives()
        Dim connectionString = TestStore.CreateDatabase()
        Dim graph = SampleGraph.Save(connectionString)

        Dim generated = {graph.Category.CategoryID, graph.Supplier.SupplierID, graph.Chai.ProductID, graph.Chang.ProductID,
                         graph.Manager.EmployeeID, graph.Employee.EmployeeID, graph.Shipper.ShipperID, graph.Order.OrderID,
                         graph.Diagram.diagram_id}
        Assert.All(generated, Sub(key) Assert.True(key > 0))
        Assert.NotEqual(graph.Chai.ProductID, graph.Chang.ProductID)
        Assert.NotEqual(graph.Manager.EmployeeID, graph.Employee.EmployeeID)
        Using context As New northwindEntities(connectionString)
            Assert.Equal(graph.Category.CategoryID, context.Categories.Single().CategoryID)
            Assert.Equal(graph.Supplier.SupplierID, context.Suppliers.Single().SupplierID)
            ' Ordered by name so Chai comes before Chang, matching the array's order.
            Assert.Equal({graph.Chai.ProductID, graph.Chang.ProductID}, context.Products.OrderBy(Function(p) p.ProductName).Select(Function(p) p.ProductID).ToArray())
            Assert.Equal(graph.Employee.EmployeeID, context.Employees.Single(Function(e) e.LastName = "Davolio").EmployeeID)
            Assert.Equal(graph.Shipper.ShipperID, context.Shippers.Single().ShipperID)
            Assert.Equal(graph.Order.OrderID, context.Orders.Single().OrderID)
            Assert.Equal(graph.Diagram.diagram_id, context.sysdiagrams.Single().diagram_id)
            Assert.Equal(2, context.Order_Details.Count(Function(d) d.OrderID = graph.Order.OrderID))
            Assert.Equal(1, context.Customers.Count())
            Assert.Equal(1, context.CustomerDemographics.Count())
            Assert.Equal(1, context.Regions.Count())
            Assert.Equal(1, context.Territories.Count())
        End Using
    End Sub

    ''' <summary>
    ''' Each query filters on a stored value of a different type (decimal, Boolean, Short, Single,
    ''' DateTime, binary, null). Single throws on zero or several matches, so each filter must match
    ''' exactly the row that was saved.
    ''' </summary>
    <Fact>
    Public Sub QueriesReturnTheStoredValuesOfEveryType()
        Dim connectionString = TestStore.CreateDatabase()
        SampleGraph.Save(connectionString)

        Using context As New northwindEntities(connectionString)
            Dim chai = context.Products.Single(Function(p) p.UnitPrice = 18.25D AndAlso Not p.Discontinued)
            Assert.Equal("Chai", chai.ProductName)
            Assert.Equal(CShort(39), chai.UnitsInStock)
            ' Members the graph never set come back Nothing, not an empty value.
            Assert.Null(chai.QuantityPerUnit)
            Assert.True(context.Products.Single(Function(p) p.ProductName = "Chang").Discontinued)
            Dim line = context.Order_Details.Single(Function(d) d.Quantity = 12)
            Assert.Equal(14D, line.UnitPrice)
            Assert.Equal(0.25F, line.Discount)
            ' BirthDate carries seconds (14:30:05). Matching it in the query shows the full time
            ' survives the store.
            Dim employee = context.Employees.Single(Function(e) e.BirthDate = SampleGraph.BirthDate)
            Assert.Equal("Nancy", employee.FirstName)
            Assert.Equal(SampleGraph.Photo, employee.Photo)
            Assert.Null(employee.HireDate)
            Assert.Equal(SampleGraph.Photo, context.Categories.Single(Function(c) c.CategoryName = "Beverages").Picture)
            Assert.Equal(32.38D, context.Orders.Single(Function(o) o.CustomerID = "ALFKI").Freight)
            ' Is Nothing in the filter must select rows whose Phone is null. Only Exotic Liquids
            ' exists, and its Phone was never set.
            Assert.Equal("Exotic Liquids", context.Suppliers.Single(Function(s) s.Phone Is Nothing).CompanyName)
            Assert.Equal("Speedy Express", context.Shippers.Single(Function(s) s.CompanyName.StartsWith("Speedy")).CompanyName)
            Assert.Equal("Alfreds Futterkiste", context.Customers.Single(Function(c) c.CustomerID = "ALFKI").CompanyName)
            Assert.Equal("GOLD", context.CustomerDemographics.Single(Function(d) d.CustomerDesc Is Nothing).CustomerTypeID)
            Assert.Equal("Eastern", context.Regions.Single(Function(r) r.RegionID = "1").RegionDescription)
            Assert.Equal("Westboro", context.Territories.Single(Function(t) t.RegionID = "1").TerritoryDescription)
            Dim diagram = context.sysdiagrams.Single(Function(d) d.principal_id = 1)
            Assert.Equal(SampleGraph.Photo, diagram.definition)
            Assert.Null(diagram.version)
        End Using
    End Sub

    <Fact>
    Public Sub ChangesAndDeletionsAreStored()
        Dim connectionString = TestStore.CreateDatabase()
        SampleGraph.Save(connectionString)

        Using context As New northwindEntities(connectionString)
            Dim chai = context.Products.Single(Function(p) p.ProductName = "Chai")
            Dim changed As New List(Of String)
            AddHandler chai.PropertyChanged, Sub(sender, e) changed.Add(e.PropertyName)
            chai.UnitPrice = 19.5D
            chai.QuantityPerUnit = "10 boxes x 20 bags"
            ' One report per setter call, in the order the setters ran.
            Assert.Equal({"UnitPrice", "QuantityPerUnit"}, changed)
            Assert.Equal(EntityState.Modified, chai.EntityState)
            context.DeleteObject(context.Regions.Single())
            context.DeleteObject(context.Order_Details.Single(Function(d) d.Quantity = 10))
            ' Three entries written: Chai's update and the two deletions. The rest of the graph is
            ' unchanged.
            Assert.Equal(3, context.SaveChanges())
            ' After a successful save the context accepts the changes, so Chai is back to
            ' Unchanged.
            Assert.Equal(EntityState.Unchanged, chai.EntityState)
        End Using
        Using context As New northwindEntities(connectionString)
            Dim chai = context.Products.Single(Function(p) p.ProductName = "Chai")
            Assert.Equal(19.5D, chai.UnitPrice)
            Assert.Equal("10 boxes x 20 bags", chai.QuantityPerUnit)
            Assert.Empty(context.Regions)
            ' The line of quantity 10 (Chang's) was deleted, so only Chai's line of 12 remains.
            Assert.Equal(12S, context.Order_Details.Single().Quantity)
        End Using
        Using context As New northwindEntities(connectionString)
            ' The store refuses to delete a row that other rows still reference.
            context.DeleteObject(context.Categories.Single())
            ' Chai and Chang still reference this category, so the save must fail and surface the
            ' store's refusal as UpdateException.
            Assert.Throws(Of UpdateException)(Function() context.SaveChanges())
        End Using
    End Sub

End Class
