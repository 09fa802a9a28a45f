<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Nhorario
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
        Me.Numnhorario = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.labo_0 = New System.Windows.Forms.CheckBox
        Me.labo_1 = New System.Windows.Forms.CheckBox
        Me.labo_2 = New System.Windows.Forms.CheckBox
        Me.labo_3 = New System.Windows.Forms.CheckBox
        Me.labo_4 = New System.Windows.Forms.CheckBox
        Me.labo_5 = New System.Windows.Forms.CheckBox
        Me.labo_6 = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Numero de Horario"
        '
        'Numnhorario
        '
        Me.Numnhorario.Location = New System.Drawing.Point(20, 25)
        Me.Numnhorario.Name = "Numnhorario"
        Me.Numnhorario.ReadOnly = True
        Me.Numnhorario.Size = New System.Drawing.Size(80, 20)
        Me.Numnhorario.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Dias laborables"
        '
        'labo_0
        '
        Me.labo_0.AutoSize = True
        Me.labo_0.Location = New System.Drawing.Point(20, 80)
        Me.labo_0.Name = "labo_0"
        Me.labo_0.TabIndex = 3
        Me.labo_0.Text = "Lunes"
        '
        'labo_1
        '
        Me.labo_1.AutoSize = True
        Me.labo_1.Location = New System.Drawing.Point(20, 105)
        Me.labo_1.Name = "labo_1"
        Me.labo_1.TabIndex = 4
        Me.labo_1.Text = "Martes"
        '
        'labo_2
        '
        Me.labo_2.AutoSize = True
        Me.labo_2.Location = New System.Drawing.Point(20, 130)
        Me.labo_2.Name = "labo_2"
        Me.labo_2.TabIndex = 5
        Me.labo_2.Text = "Miercoles"
        '
        'labo_3
        '
        Me.labo_3.AutoSize = True
        Me.labo_3.Location = New System.Drawing.Point(20, 155)
        Me.labo_3.Name = "labo_3"
        Me.labo_3.TabIndex = 6
        Me.labo_3.Text = "Jueves"
        '
        'labo_4
        '
        Me.labo_4.AutoSize = True
        Me.labo_4.Location = New System.Drawing.Point(20, 180)
        Me.labo_4.Name = "labo_4"
        Me.labo_4.TabIndex = 7
        Me.labo_4.Text = "Viernes"
        '
        'labo_5
        '
        Me.labo_5.AutoSize = True
        Me.labo_5.Location = New System.Drawing.Point(20, 205)
        Me.labo_5.Name = "labo_5"
        Me.labo_5.TabIndex = 8
        Me.labo_5.Text = "Sabado"
        '
        'labo_6
        '
        Me.labo_6.AutoSize = True
        Me.labo_6.Location = New System.Drawing.Point(20, 230)
        Me.labo_6.Name = "labo_6"
        Me.labo_6.TabIndex = 9
        Me.labo_6.Text = "Domingo"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(140, 290)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 27)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Guardar"
        '
        'Nhorario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(260, 330)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Numnhorario)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.labo_0)
        Me.Controls.Add(Me.labo_1)
        Me.Controls.Add(Me.labo_2)
        Me.Controls.Add(Me.labo_3)
        Me.Controls.Add(Me.labo_4)
        Me.Controls.Add(Me.labo_5)
        Me.Controls.Add(Me.labo_6)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Nhorario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nuevo Horario"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Numnhorario As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents labo_0 As System.Windows.Forms.CheckBox
    Friend WithEvents labo_1 As System.Windows.Forms.CheckBox
    Friend WithEvents labo_2 As System.Windows.Forms.CheckBox
    Friend WithEvents labo_3 As System.Windows.Forms.CheckBox
    Friend WithEvents labo_4 As System.Windows.Forms.CheckBox
    Friend WithEvents labo_5 As System.Windows.Forms.CheckBox
    Friend WithEvents labo_6 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
