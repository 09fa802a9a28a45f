<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class departamentos
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.coddepartamento = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.descdepartamento = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.DataGrid2 = New System.Windows.Forms.DataGridView
        Me.Label3 = New System.Windows.Forms.Label
        Me.coddepartamenton = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.descdepartamenton = New System.Windows.Forms.TextBox
        Me.guardep = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Codigo Departamento"
        '
        'coddepartamento
        '
        Me.coddepartamento.Enabled = False
        Me.coddepartamento.Location = New System.Drawing.Point(30, 34)
        Me.coddepartamento.Name = "coddepartamento"
        Me.coddepartamento.Size = New System.Drawing.Size(160, 20)
        Me.coddepartamento.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(30, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Descripcion Departamento"
        '
        'descdepartamento
        '
        Me.descdepartamento.Location = New System.Drawing.Point(30, 74)
        Me.descdepartamento.Name = "descdepartamento"
        Me.descdepartamento.Size = New System.Drawing.Size(160, 20)
        Me.descdepartamento.TabIndex = 3
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(246, 75)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(87, 27)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Añadir"
        '
        'DataGrid2
        '
        Me.DataGrid2.Location = New System.Drawing.Point(30, 120)
        Me.DataGrid2.Name = "DataGrid2"
        Me.DataGrid2.ReadOnly = True
        Me.DataGrid2.Size = New System.Drawing.Size(241, 300)
        Me.DataGrid2.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(294, 231)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Codigo Departamento"
        '
        'coddepartamenton
        '
        Me.coddepartamenton.Enabled = False
        Me.coddepartamenton.Location = New System.Drawing.Point(294, 246)
        Me.coddepartamenton.Name = "coddepartamenton"
        Me.coddepartamenton.Size = New System.Drawing.Size(160, 20)
        Me.coddepartamenton.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(294, 271)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Descripcion Departamento"
        '
        'descdepartamenton
        '
        Me.descdepartamenton.Location = New System.Drawing.Point(294, 286)
        Me.descdepartamenton.Name = "descdepartamenton"
        Me.descdepartamenton.Size = New System.Drawing.Size(160, 20)
        Me.descdepartamenton.TabIndex = 9
        '
        'guardep
        '
        Me.guardep.Enabled = False
        Me.guardep.Location = New System.Drawing.Point(294, 330)
        Me.guardep.Name = "guardep"
        Me.guardep.Size = New System.Drawing.Size(188, 27)
        Me.guardep.TabIndex = 10
        Me.guardep.Text = "Modificar Departamento"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(506, 423)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(96, 26)
        Me.Button2.TabIndex = 11
        Me.Button2.Text = "Cancelar"
        '
        'departamentos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(645, 467)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.coddepartamento)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.descdepartamento)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DataGrid2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.coddepartamenton)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.descdepartamenton)
        Me.Controls.Add(Me.guardep)
        Me.Controls.Add(Me.Button2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "departamentos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "     Departamentos"
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents coddepartamento As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents descdepartamento As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents DataGrid2 As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents coddepartamenton As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents descdepartamenton As System.Windows.Forms.TextBox
    Friend WithEvents guardep As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
