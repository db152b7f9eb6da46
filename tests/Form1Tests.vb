' Rows the tests own: Marta with two territories, Bruno with one, Zeca with none, and Denver, a
' territory with no employee. They are written before the tests and removed after them.
Public Class NorthwindRows
    Implements IDisposable

    ''' <summary>
    ''' Clears any rows an earlier run left behind, so the inserts below start with none of these
    ''' keys present.
    ''' </summary>
    Public Sub New()
        Dispose()
        Execute("INSERT INTO Employees (EmployeeID, FirstName) VALUES (@p0, @p1), (@p2, @p3), (@p4, @p5)",
                9001, "Marta", 9002, "Bruno", 9003, "Zeca")
        Execute("INSERT INTO Territories (TerritoryID, TerritoryDescription) VALUES (@p0, @p1), (@p2, @p3), (@p4, @p5)",
                "T9001", "Boston", "T9002", "Austin", "T9003", "Denver")
        ' The links go in after both the employees and the territories they name exist; Zeca
        ' (9003) and Denver (T9003) get no link.
        Execute("INSERT INTO EmployeeTerritories (EmployeeID, TerritoryID) VALUES (@p0, @p1), (@p2, @p3), (@p4, @p5)",
                9001, "T9001", 9001, "T9002", 9002, "T9001")
    End Sub

    ''' <summary>
    ''' Deletes the links first, so that no link row still names an employee or territory when those
    ''' rows are removed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Execute("DELETE FROM EmployeeTerritories WHERE EmployeeID IN (@p0, @p1, @p2)", 9001, 9002, 9003)
        Execute("DELETE FROM Employees WHERE EmployeeID IN (@p0, @p1, @p2)", 9001, 9002, 9003)
        Execute("DELETE FROM Territories WHERE TerritoryID IN (@p0, @p1, @p2)", "T9001", "T9002", "T9003")
    End Sub

    Private Shared Sub Execute(ByVal sql As String, ByVal ParamArray values() As Object)
        Using connection As New MySqlConnection(ConfigurationManager.ConnectionStrings("NorthwindEntities").ConnectionString)
            connection.Open()
            Using command As New MySqlCommand(sql, connection)
                For i = 0 To values.Length - 1
                    command.Parameters.AddWithValue("@p" & i, values(i))
                Next
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub
End Class

''' <summary>
''' Through IClassFixture, xUnit creates one NorthwindRows before this class's tests and disposes it
''' after them.
''' </summary>
Public Class Form1Tests
    Implements IClassFixture(Of NorthwindRows)

    <Fact>
    Public Sub StartMakesForm1TheMainForm()
        Dim application As New Global.EF_mpm.My.MyApplication()
        ' OnCreateMainForm is protected, so reflection calls it to run the startup code that sets
        ' MainForm without starting the message loop.
        GetType(WindowsFormsApplicationBase).GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(application, Nothing)
        Assert.IsType(Of Form1)(application.ApplicationContext.MainForm)
    End Sub

    <Fact>
    Public Sub EmployeesTerritoriesListsPairsByFirstName()
        Dim items = Click(Function(form) form.btnExibirEmployeesTerritories)
        Assert.Equal("Bruno => Boston", items(0))
        ' After Bruno, Marta's two pairs may come in either order, so they are sorted before
        ' comparing; Zeca, who has no territory, does not appear.
        Assert.Equal({"Marta => Austin", "Marta => Boston"}, items.Skip(1).OrderBy(Function(item) item))
    End Sub

    <Fact>
    Public Sub TerritoriesEmployeesListsPairsByTerritory()
        Dim items = Click(Function(form) form.btnExibirTerritoriesEmployees)
        Assert.Equal("Austin => Marta", items(0))
        Assert.Equal({"Boston => Bruno", "Boston => Marta"}, items.Skip(1).OrderBy(Function(item) item))
    End Sub

    <Fact>
    Public Sub EmployeesTerritories2ListsEachEmployeeWithItsTerritories()
        Dim items = Click(Function(form) form.btnExibirEmployeesTerritories2)
        ' Zeca is listed with nothing after the colon, so this list includes employees with no
        ' territories.
        Assert.Equal({"Bruno: Boston", "Marta: Austin, Boston", "Zeca: "}, Groups(items))
    End Sub

    <Fact>
    Public Sub TerritoriesEmployees2ListsEachTerritoryWithItsEmployees()
        Dim items = Click(Function(form) form.btnExibirTerritoriesEmployees2)
        Assert.Equal({"Austin: Marta", "Boston: Bruno, Marta", "Denver: "}, Groups(items))
    End Sub

    ' Shows Form1 as the program builds it, clicks one of its buttons and returns the list's lines.
    Private Shared Function Click(ByVal button As Func(Of Form1, Button)) As List(Of String)
        Using form As New Form1
            ' PerformClick raises Click only when the button can be selected, and that needs the
            ' form to be shown.
            form.Show()
            button(form).PerformClick()
            Return form.lstDados.Items.Cast(Of String).ToList()
        End Using
    End Function

    ' Joins each heading line with the "    => " lines under it; the code sets no order for either.
    Private Shared Function Groups(ByVal items As List(Of String)) As IEnumerable(Of String)
        Dim headings As New List(Of List(Of String))
        For Each item In items
            If item.StartsWith("    => ") Then
                ' Substring(7) drops the seven characters of "    => ". A line like that before
                ' any heading would make Last() throw.
                headings.Last().Add(item.Substring(7))
            Else
                headings.Add(New List(Of String) From {item})
            End If
        Next
        ' Example: heading "Marta" with lines "Boston" and "Austin" becomes "Marta: Austin,
        ' Boston". A heading with no lines becomes "Zeca: ".
        Return headings.Select(Function(lines) lines(0) & ": " & String.Join(", ", lines.Skip(1).OrderBy(Function(line) line))).OrderBy(Function(group) group)
    End Function
End Class
