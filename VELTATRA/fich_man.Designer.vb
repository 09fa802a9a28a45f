<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fich_man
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
        Me.usuarios = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.incidencia = New System.Windows.Forms.ComboBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Empleado"
        '
        'usuarios
        '
        Me.usuarios.Location = New System.Drawing.Point(20, 28)
        Me.usuarios.Name = "usuarios"
        Me.usuarios.Size = New System.Drawing.Size(250, 20)
        Me.usuarios.TabIndex = 1
        Me.usuarios.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(20, 58)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(250, 27)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Fichar"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Incidencia"
        '
        'incidencia
        '
        Me.incidencia.Location = New System.Drawing.Point(20, 118)
        Me.incidencia.Name = "incidencia"
        Me.incidencia.Size = New System.Drawing.Size(250, 20)
        Me.incidencia.TabIndex = 4
        Me.incidencia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(20, 148)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(250, 27)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Iniciar / Finalizar Incidencia"
        '
        'fich_man
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(300, 200)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.usuarios)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.incidencia)
        Me.Controls.Add(Me.Button2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "fich_man"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fichajes e Incidencias Manual"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents usuarios As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents incidencia As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
