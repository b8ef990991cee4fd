''' <summary>
''' One row for each entity set, made through the factories and AddTo methods, with every
''' association set in memory: a Category and a Supplier with two Products, an Employee with a
''' manager, an Order of that Employee with a Shipper and two Order_Details, a Customer with a
''' CustomerDemographic, a Region, a Territory of the Employee and a sysdiagram.
''' </summary>
Public Class SampleGraph
    Public Shared ReadOnly BirthDate As New DateTime(1968, 12, 8, 14, 30, 5)
    Public Shared ReadOnly Photo As Byte() = {0, 1, 2, 254, 255}

    Public Category As Category
    Public Supplier As Supplier
    Public Chai As Product
    Public Chang As Product
    Public Manager As Employee
    Public Employee As Employee
    Public Shipper As Shipper
    Public Order As Order
    Public ChaiLine As Order_Detail
    Public ChangLine As Order_Detail
    Public Customer As Customer
    Public Demographic As CustomerDemographic
    Public Region As Region
    Public Territory As Territory
    Public Diagram As sysdiagram

    Public Sub New(context As northwindEntities)
        Category = Category.CreateCategory(0, "Beverages")
        Category.Picture = Photo
        context.AddToCategories(Category)
        Supplier = Supplier.CreateSupplier(0, "Exotic Liquids")
        context.AddToSuppliers(Supplier)
        Chai = Product.CreateProduct(0, "Chai", False)
        Chai.UnitPrice = 18.25D
        Chai.UnitsInStock = 39
        context.AddToProducts(Chai)
        Chang = Product.CreateProduct(0, "Chang", True)
        context.AddToProducts(Chang)
        Manager = Employee.CreateEmployee(0, "Fuller", "Andrew")
        context.AddToEmployees(Manager)
        Employee = Employee.CreateEmployee(0, "Davolio", "Nancy")
        Employee.BirthDate = BirthDate
        Employee.Photo = Photo
        context.AddToEmployees(Employee)
        Shipper = Shipper.CreateShipper(0, "Speedy Express")
        context.AddToShippers(Shipper)
        Order = Order.CreateOrder(0)
        Order.CustomerID = "ALFKI"
        Order.Freight = 32.38D
        context.AddToOrders(Order)
        ChaiLine = Order_Detail.CreateOrder_Detail(0, 0, 14D, 12, 0.25F)
        context.AddToOrder_Details(ChaiLine)
        ChangLine = Order_Detail.CreateOrder_Detail(0, 0, 9.8D, 10, 0)
        context.AddToOrder_Details(ChangLine)
        Customer = Customer.CreateCustomer("ALFKI", "Alfreds Futterkiste")
        context.AddToCustomers(Customer)
        Demographic = CustomerDemographic.CreateCustomerDemographic("GOLD")
        context.AddToCustomerDemographics(Demographic)
        Region = Region.CreateRegion("1", "Eastern")
        context.AddToRegions(Region)
        Territory = Territory.CreateTerritory("01581", "Westboro", "1")
        context.AddToTerritories(Territory)
        Diagram = sysdiagram.Createsysdiagram("Orders", 1, 0)
        Diagram.definition = Photo
        context.AddTosysdiagrams(Diagram)

        Chai.Category = Category
        Chang.Category = Category
        Supplier.Products.Add(Chai)
        Supplier.Products.Add(Chang)
        Employee.Employee1 = Manager
        Order.Employee = Employee
        Order.Shipper = Shipper
        Order.Order_Details.Add(ChaiLine)
        Order.Order_Details.Add(ChangLine)
        ChaiLine.Product = Chai
        ChangLine.Product = Chang
        Customer.CustomerDemographics.Add(Demographic)
        Employee.Territories.Add(Territory)
    End Sub

    ''' <summary>Adds the graph to a new context on the database and saves it.</summary>
    Public Shared Function Save(connectionString As String) As SampleGraph
        Using context As New northwindEntities(connectionString)
            Dim graph As New SampleGraph(context)
            context.SaveChanges()
            Return graph
        End Using
    End Function
End Class
