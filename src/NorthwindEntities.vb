' The Entity Framework model of the part of Northwind that Form1 reads: Employees and Territories,
' linked many-to-many through the table EmployeeTerritories. The database already exists (see
' Northwind.sql), so Entity Framework creates and migrates nothing.
Public Class NorthwindEntities
    Inherits DbContext

    Shared Sub New()
        Database.SetInitializer(Of NorthwindEntities)(Nothing)
    End Sub

    Public Sub New()
        MyBase.New("name=NorthwindEntities")
    End Sub

    Public Overridable Property Employees As DbSet(Of Employee)
    Public Overridable Property Territories As DbSet(Of Territory)

    Protected Overrides Sub OnModelCreating(ByVal modelBuilder As DbModelBuilder)
        modelBuilder.Entity(Of Employee)() _
            .HasMany(Function(emp) emp.Territories) _
            .WithMany(Function(t) t.Employees) _
            .Map(Sub(m) m.ToTable("EmployeeTerritories").MapLeftKey("EmployeeID").MapRightKey("TerritoryID"))
    End Sub
End Class

Public Class Employee
    Public Property EmployeeID As Integer
    Public Property FirstName As String
    Public Overridable Property Territories As ICollection(Of Territory)
End Class

Public Class Territory
    Public Property TerritoryID As String
    Public Property TerritoryDescription As String
    Public Overridable Property Employees As ICollection(Of Employee)
End Class
