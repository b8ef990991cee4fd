''' <summary>The nine associations, saved and then followed from a new context.</summary>
Public Class RelationshipTests

    ''' <summary>
    ''' Starts from Chai in a context new to the saved rows and follows each association one way and
    ''' then back. Lazy loading is left as the constructor sets it, which ContextTests expects to be
    ''' on, so each first read of a navigation property fetches from the store.
    ''' </summary>
    <Fact>
    Public Sub LazyLoadingFollowsEveryAssociationBothWays()
        Dim connectionString = TestStore.CreateDatabase()
        ' The returned graph is dropped. Only the fresh context below may supply objects, so
        ' nothing can come from the context that saved them.
        SampleGraph.Save(connectionString)

        Using context As New northwindEntities(connectionString)
            Dim chai = context.Products.Single(Function(p) p.ProductName = "Chai")
            Assert.Equal("Beverages", chai.Category.CategoryName)
            ' Two, because SampleGraph puts both Chai and Chang in Beverages and gives both to
            ' Exotic Liquids.
            Assert.Equal(2, chai.Category.Products.Count)
            Assert.Equal("Exotic Liquids", chai.Supplier.CompanyName)
            Assert.Equal(2, chai.Supplier.Products.Count)
            Dim line = chai.Order_Details.Single()
            ' Same rather than Equal: the context resolves the loaded row to the Chai instance it
            ' already tracks.
            Assert.Same(chai, line.Product)
            Dim order = line.Order
            ' Two lines, Chai's and Chang's, since both belong to the one order.
            Assert.Equal(2, order.Order_Details.Count)
            Assert.Equal("Speedy Express", order.Shipper.CompanyName)
            Assert.Same(order, order.Shipper.Orders.Single())
            Dim employee = order.Employee
            Assert.Equal("Davolio", employee.LastName)
            Assert.Same(order, employee.Orders.Single())
            ' Employee1 is the reference set by Employee.Employee1 = Manager. Employees1 is its
            ' inverse on the manager, so Fuller's Employees1 holds Davolio.
            Assert.Equal("Fuller", employee.Employee1.LastName)
            Assert.Same(employee, employee.Employee1.Employees1.Single())
            ' Davolio has no one under her, so her own Employees1 loads empty.
            Assert.Empty(employee.Employees1)
            ' Territories and Employees are the two sides of a many-to-many association kept in
            ' link rows. This line and the next check that both directions read the same link.
            Assert.Same(employee, employee.Territories.Single().Employees.Single())
            Dim customer = context.Customers.Single()
            Assert.Same(customer, customer.CustomerDemographics.Single().Customers.Single())
        End Using
    End Sub

    ''' <summary>
    ''' With lazy loading off, navigation properties stay empty until Load is called. Each Load is a
    ''' separate query that fills one reference or collection.
    ''' </summary>
    <Fact>
    Public Sub LoadFillsReferencesAndCollections()
        Dim connectionString = TestStore.CreateDatabase()
        SampleGraph.Save(connectionString)

        Using context As New northwindEntities(connectionString)
            ' Set before the first query, so no entity this context materializes can load on its
            ' own.
            context.ContextOptions.LazyLoadingEnabled = False
            Dim line = context.Order_Details.Single(Function(d) d.Quantity = 12)
            ' Null rather than Chai: the reference has not been loaded, and nothing loads it on
            ' read.
            Assert.Null(line.Product)
            line.ProductReference.Load()
            line.OrderReference.Load()
            Assert.Equal("Chai", line.Product.ProductName)
            line.Product.CategoryReference.Load()
            line.Product.SupplierReference.Load()
            line.Order.EmployeeReference.Load()
            line.Order.ShipperReference.Load()
            line.Order.Order_Details.Load()
            Assert.Equal(2, line.Order.Order_Details.Count)
            Dim employee = line.Order.Employee
            employee.Employee1Reference.Load()
            employee.Territories.Load()
            Assert.Equal("Fuller", employee.Employee1.LastName)
            Assert.Equal("Westboro", employee.Territories.Single().TerritoryDescription)
            ' Chai is already tracked in this category, and Load brings in Chang too. The expected
            ' 2 means the loaded rows are merged with the tracked one rather than added a second
            ' time.
            line.Product.Category.Products.Load()
            Assert.Equal(2, line.Product.Category.Products.Count)
            Dim demographic = context.CustomerDemographics.Single()
            ' Empty until Load even though the link row exists, because the many-to-many
            ' collection is not filled by the query that returned the demographic.
            Assert.Empty(demographic.Customers)
            demographic.Customers.Load()
            Assert.Equal("ALFKI", demographic.Customers.Single().CustomerID)
        End Using
    End Sub

    ''' <summary>
    ''' Each Include path names the navigation steps to fetch with the root query, one dotted
    ''' segment per hop. No further query is needed, since lazy loading is off.
    ''' </summary>
    <Fact>
    Public Sub IncludeLoadsBothEndsInTheSameQuery()
        Dim connectionString = TestStore.CreateDatabase()
        SampleGraph.Save(connectionString)

        Using context As New northwindEntities(connectionString)
            context.ContextOptions.LazyLoadingEnabled = False
            Dim order = context.Orders.Include("Order_Details.Product.Supplier").Include("Employee.Employee1").Include("Shipper").Single()
            ' Sorted before comparing because the order of a loaded collection is not fixed.
            Assert.Equal({"Chai", "Chang"}, order.Order_Details.Select(Function(d) d.Product.ProductName).OrderBy(Function(n) n).ToArray())
            Assert.Equal("Exotic Liquids", order.Order_Details.First().Product.Supplier.CompanyName)
            Assert.Equal("Fuller", order.Employee.Employee1.LastName)
            Assert.Equal("01581", context.Employees.Include("Territories").Single(Function(e) e.LastName = "Davolio").Territories.Single().TerritoryID)
            Assert.Equal("Speedy Express", order.Shipper.CompanyName)
            ' This query's includes reach the order again through manager, reports and their
            ' orders. Same holds because the context hands back the order it already tracks rather
            ' than a second copy.
            Dim manager = context.Employees.Include("Employees1.Orders").Single(Function(e) e.LastName = "Fuller")
            Assert.Same(order, manager.Employees1.Single().Orders.Single())
            Assert.Equal(2, context.Categories.Include("Products").Single().Products.Count)
            Assert.Equal("Alfreds Futterkiste", context.CustomerDemographics.Include("Customers").Single().Customers.Single().CompanyName)
            Assert.Equal("Davolio", context.Territories.Include("Employees").Single().Employees.Single().LastName)
        End Using
    End Sub

    ''' <summary>
    ''' Nothing is read back here. Each entity was created with key 0, and after SaveChanges the
    ''' foreign keys of the dependents must hold the keys the store gave their principals.
    ''' </summary>
    <Fact>
    Public Sub StoreKeysReachTheForeignKeysOfTheDependents()
        Dim graph = SampleGraph.Save(TestStore.CreateDatabase())

        Assert.Equal(graph.Category.CategoryID, graph.Chai.CategoryID)
        Assert.Equal(graph.Supplier.SupplierID, graph.Chang.SupplierID)
        Assert.Equal(graph.Order.OrderID, graph.ChaiLine.OrderID)
        Assert.Equal(graph.Chang.ProductID, graph.ChangLine.ProductID)
        Assert.Equal(graph.Employee.EmployeeID, graph.Order.EmployeeID)
        Assert.Equal(graph.Shipper.ShipperID, graph.Order.ShipVia)
        Assert.Equal(graph.Manager.EmployeeID, graph.Employee.ReportsTo)
        ' The manager was given no Employee1, so his ReportsTo stays Nothing instead of taking
        ' some key.
        Assert.Null(graph.Manager.ReportsTo)
    End Sub

    ''' <summary>
    ''' Changes associations through foreign key properties and link collections rather than
    ''' navigation references, then reads them back in a second context.
    ''' </summary>
    <Fact>
    Public Sub KeysAndLinkRowsChangeTheAssociationsThatAreStored()
        Dim connectionString = TestStore.CreateDatabase()
        Dim graph = SampleGraph.Save(connectionString)

        Using context As New northwindEntities(connectionString)
            Dim condiments = Category.CreateCategory(0, "Condiments")
            context.AddToCategories(condiments)
            ' Saved first so that Condiments holds its store key. Before the save its CategoryID
            ' is still the 0 passed to the factory, and Chang would be pointed at 0.
            context.SaveChanges()
            Dim chang = context.Products.Single(Function(p) p.ProductName = "Chang")
            chang.CategoryID = condiments.CategoryID
            chang.SupplierID = Nothing
            Dim employee = context.Employees.Single(Function(e) e.LastName = "Davolio")
            employee.Territories.Remove(employee.Territories.Single())
            context.Customers.Single().CustomerDemographics.Clear()
            context.SaveChanges()
        End Using
        Using context As New northwindEntities(connectionString)
            Dim chang = context.Products.Single(Function(p) p.ProductName = "Chang")
            Assert.Equal("Condiments", chang.Category.CategoryName)
            Assert.Null(chang.SupplierID)
            Assert.Null(chang.Supplier)
            Assert.Equal(1, context.Suppliers.Single().Products.Count)
            ' Looked up by the key the store gave, because the graph's objects belong to the
            ' saving context, not this one.
            Assert.Empty(context.Employees.Single(Function(e) e.EmployeeID = graph.Employee.EmployeeID).Territories)
            Assert.Empty(context.Territories.Single().Employees)
            Assert.Empty(context.Customers.Single().CustomerDemographics)
            Assert.Equal(1, context.CustomerDemographics.Count())
        End Using
    End Sub

End Class
