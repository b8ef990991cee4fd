''' <summary>
''' Loads one Order with its lines, their products, its employee with that employee's manager, and
''' its shipper in a single query. It then writes the graph with DataContractSerializer and reads it
''' back. The copy must be a separate object with the same key and values. Its cycles must also come
''' back as shared references: order to line and back, order to employee and back, employee to
''' manager and back.
''' </summary>
Public Class SerializationTests

    <Fact>
    Public Sub AGraphFromTheStoreGoesThroughDataContractSerializerWithItsCycles()
        Dim connectionString = TestStore.CreateDatabase()
        SampleGraph.Save(connectionString)
        Dim serializer As New DataContractSerializer(GetType(Order))
        Dim order As Order
        Dim copy As Order

        Using context As New northwindEntities(connectionString)
            order = context.Orders.Include("Order_Details.Product").Include("Employee.Employee1").Include("Shipper").Single()
            ' Lazy loading is turned off before writing, so the serializer's reads of navigation
            ' properties find only what the Includes fetched. Those reads cannot query more rows
            ' into the graph.
            context.ContextOptions.LazyLoadingEnabled = False
            Using stream As New MemoryStream()
                serializer.WriteObject(stream, order)
                stream.Position = 0
                copy = DirectCast(serializer.ReadObject(stream), Order)
            End Using
        End Using

        Assert.NotSame(order, copy)
        Assert.Equal(order.EntityKey, copy.EntityKey)
        Assert.Equal(32.38D, copy.Freight)
        Assert.Equal(2, copy.Order_Details.Count)
        Assert.All(copy.Order_Details, Sub(line) Assert.Same(copy, line.Order))
        Assert.Equal({"Chai", "Chang"}, copy.Order_Details.Select(Function(d) d.Product.ProductName).OrderBy(Function(n) n).ToArray())
        Assert.Same(copy, copy.Employee.Orders.Single())
        Assert.Same(copy.Employee, copy.Employee.Employee1.Employees1.Single())
        Assert.Equal(SampleGraph.Photo, copy.Employee.Photo)
        Assert.Same(copy, copy.Shipper.Orders.Single())
    End Sub

End Class
