''' <summary>
''' Adds a Category and its Products when given their names, then lists every Category with its
''' Products and the keys that the store gave them. The database is northwind.db beside the
''' program, made from northwnd.sql on the first run.
''' </summary>
Module Program

    Sub Main(args As String())
        Stubs.EntitySchemaFiles.Install()
        Dim isNew = Not File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "northwind.db"))
        Using context As New northwindEntities()
            If isNew Then
                Dim store = DirectCast(context.Connection, EntityConnection).StoreConnection
                store.Open()
                Using command = store.CreateCommand()
                    command.CommandText = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "northwnd.sql"))
                    command.ExecuteNonQuery()
                End Using
                store.Close()
            End If
            If args.Length > 0 Then
                Dim newCategory = Category.CreateCategory(0, args(0))
                context.AddToCategories(newCategory)
                For Each name In args.Skip(1)
                    Dim newProduct = Product.CreateProduct(0, name, False)
                    context.AddToProducts(newProduct)
                    newProduct.Category = newCategory
                Next
                context.SaveChanges()
            End If
        End Using

        Using context As New northwindEntities()
            For Each category In context.Categories.OrderBy(Function(c) c.CategoryID).ToList()
                Console.WriteLine("Category {0}: {1}", category.CategoryID, category.CategoryName)
                For Each product In category.Products
                    Console.WriteLine("  Product {0}: {1}", product.ProductID, product.ProductName)
                Next
            Next
        End Using
    End Sub

End Module
