''' <summary>
''' Four button handlers fill lstDados with the many-to-many link between employees and territories,
''' read through a NorthwindEntities context. Each handler opens its own context in a Using block,
''' clears the list, then enumerates the query inside that block. The query runs only when it is
''' enumerated, so this needs the context still open. Two handlers list flat "a =&gt; b" pairs
''' sorted by name, and two use Include to list each parent followed by its indented children.
''' </summary>
Public Class Form1

    Private Sub btnExibirEmployeesTerritories_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExibirEmployeesTerritories.Click
        Using context As New NorthwindEntities
            ' The second From over emp.Territories gives one row per employee-territory pair, so
            ' an employee with no territories gives no row at all.
            Dim query = From emp In context.Employees, t In emp.Territories
                        Select emp.FirstName, t.TerritoryDescription
                        Order By FirstName
            ' O trecho da consulta a seguir é responsável por exibir os dados no ListBox
            lstDados.Items.Clear()
            For Each tmp In query
                lstDados.Items.Add(tmp.FirstName & " => " & tmp.TerritoryDescription)
            Next
        End Using
    End Sub

    Private Sub btnExibirTerritoriesEmployees_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExibirTerritoriesEmployees.Click
        Using context As New NorthwindEntities
            ' A territory repeats once per linked employee, and the rows come out sorted by
            ' description.
            Dim query = From t In context.Territories, emp In t.Employees
                        Select t.TerritoryDescription, emp.FirstName
                        Order By TerritoryDescription
            ' O trecho da consulta a seguir é responsável por exibir os dados no ListBox
            lstDados.Items.Clear()
            For Each tmp In query
                lstDados.Items.Add(tmp.TerritoryDescription & " => " & tmp.FirstName)
            Next
        End Using
    End Sub

    Private Sub btnExibirEmployeesTerritories2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExibirEmployeesTerritories2.Click
        Using context As New NorthwindEntities
            ' Include loads each employee's territories with this query, so the inner loop reads
            ' collections that are already filled. An employee with no territories still shows its
            ' name.
            Dim query = From emp In context.Employees.Include("Territories")
            lstDados.Items.Clear()
            For Each tmp In query
                lstDados.Items.Add(tmp.FirstName)
                For Each t In tmp.Territories
                    lstDados.Items.Add("    => " & t.TerritoryDescription)
                Next
            Next
        End Using
    End Sub

    Private Sub btnExibirTerritoriesEmployees2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExibirTerritoriesEmployees2.Click
        Using context As New NorthwindEntities
            ' The same nesting as above, with employees listed under each territory.
            Dim query = From t In context.Territories.Include("Employees")
            lstDados.Items.Clear()
            For Each tmp In query
                lstDados.Items.Add(tmp.TerritoryDescription)
                For Each emp In tmp.Employees
                    lstDados.Items.Add("    => " & emp.FirstName)
                Next
            Next
        End Using
    End Sub
End Class
