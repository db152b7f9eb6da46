<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstDados = New System.Windows.Forms.ListBox()
        Me.btnExibirEmployeesTerritories = New System.Windows.Forms.Button()
        Me.btnExibirTerritoriesEmployees = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnExibirEmployeesTerritories2 = New System.Windows.Forms.Button()
        Me.btnExibirTerritoriesEmployees2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lstDados
        '
        Me.lstDados.FormattingEnabled = True
        Me.lstDados.Location = New System.Drawing.Point(13, 13)
        Me.lstDados.Name = "lstDados"
        Me.lstDados.Size = New System.Drawing.Size(338, 238)
        Me.lstDados.TabIndex = 0
        '
        'btnExibirEmployeesTerritories
        '
        Me.btnExibirEmployeesTerritories.Location = New System.Drawing.Point(13, 269)
        Me.btnExibirEmployeesTerritories.Name = "btnExibirEmployeesTerritories"
        Me.btnExibirEmployeesTerritories.Size = New System.Drawing.Size(156, 23)
        Me.btnExibirEmployeesTerritories.TabIndex = 1
        Me.btnExibirEmployeesTerritories.Text = "Exibir Employees -> Territories"
        Me.btnExibirEmployeesTerritories.UseVisualStyleBackColor = True
        '
        'btnExibirTerritoriesEmployees
        '
        Me.btnExibirTerritoriesEmployees.Location = New System.Drawing.Point(13, 298)
        Me.btnExibirTerritoriesEmployees.Name = "btnExibirTerritoriesEmployees"
        Me.btnExibirTerritoriesEmployees.Size = New System.Drawing.Size(156, 23)
        Me.btnExibirTerritoriesEmployees.TabIndex = 2
        Me.btnExibirTerritoriesEmployees.Text = "Exibir Territories -> Employees"
        Me.btnExibirTerritoriesEmployees.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(184, 269)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(156, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Exibir Employees -> Territories"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnExibirEmployeesTerritories2
        '
        Me.btnExibirEmployeesTerritories2.Location = New System.Drawing.Point(184, 269)
        Me.btnExibirEmployeesTerritories2.Name = "btnExibirEmployeesTerritories2"
        Me.btnExibirEmployeesTerritories2.Size = New System.Drawing.Size(156, 23)
        Me.btnExibirEmployeesTerritories2.TabIndex = 1
        Me.btnExibirEmployeesTerritories2.Text = "Exibir Employees -> Territories"
        Me.btnExibirEmployeesTerritories2.UseVisualStyleBackColor = True
        '
        'btnExibirTerritoriesEmployees2
        '
        Me.btnExibirTerritoriesEmployees2.Location = New System.Drawing.Point(184, 298)
        Me.btnExibirTerritoriesEmployees2.Name = "btnExibirTerritoriesEmployees2"
        Me.btnExibirTerritoriesEmployees2.Size = New System.Drawing.Size(156, 23)
        Me.btnExibirTerritoriesEmployees2.TabIndex = 2
        Me.btnExibirTerritoriesEmployees2.Text = "Exibir Territories -> Employees"
        Me.btnExibirTerritoriesEmployees2.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(363, 338)
        Me.Controls.Add(Me.btnExibirTerritoriesEmployees2)
        Me.Controls.Add(Me.btnExibirTerritoriesEmployees)
        Me.Controls.Add(Me.btnExibirEmployeesTerritories2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnExibirEmployeesTerritories)
        Me.Controls.Add(Me.lstDados)
        Me.Name = "Form1"
        Me.Text = "Relacionamento Muitos-Muitos"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstDados As System.Windows.Forms.ListBox
    Friend WithEvents btnExibirEmployeesTerritories As System.Windows.Forms.Button
    Friend WithEvents btnExibirTerritoriesEmployees As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnExibirEmployeesTerritories2 As System.Windows.Forms.Button
    Friend WithEvents btnExibirTerritoriesEmployees2 As System.Windows.Forms.Button

End Class
