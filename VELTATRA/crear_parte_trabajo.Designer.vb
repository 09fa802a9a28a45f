<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class crear_parte_trabajo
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
        Me.id_part = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.fecha_p = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.hora_p = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.id_encar = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.id_traba = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.id_testi = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.gravedad = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.n_a_encar = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.n_a_traba = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.n_a_testi = New System.Windows.Forms.TextBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.trabajador_no_identificado = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.tema_p = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.desc_p = New System.Windows.Forms.TextBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.aviso = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "N. Parte"
        '
        'id_part
        '
        Me.id_part.Location = New System.Drawing.Point(20, 25)
        Me.id_part.Name = "id_part"
        Me.id_part.ReadOnly = True
        Me.id_part.Size = New System.Drawing.Size(100, 20)
        Me.id_part.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Fecha"
        '
        'fecha_p
        '
        Me.fecha_p.Location = New System.Drawing.Point(20, 65)
        Me.fecha_p.Name = "fecha_p"
        Me.fecha_p.Size = New System.Drawing.Size(100, 20)
        Me.fecha_p.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Hora"
        '
        'hora_p
        '
        Me.hora_p.Location = New System.Drawing.Point(20, 105)
        Me.hora_p.Name = "hora_p"
        Me.hora_p.Size = New System.Drawing.Size(100, 20)
        Me.hora_p.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 130)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Cod. Encargado"
        '
        'id_encar
        '
        Me.id_encar.Location = New System.Drawing.Point(20, 145)
        Me.id_encar.Name = "id_encar"
        Me.id_encar.Size = New System.Drawing.Size(100, 20)
        Me.id_encar.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 170)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Cod. Trabajador"
        '
        'id_traba
        '
        Me.id_traba.Location = New System.Drawing.Point(20, 185)
        Me.id_traba.Name = "id_traba"
        Me.id_traba.Size = New System.Drawing.Size(100, 20)
        Me.id_traba.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 210)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Cod. Testigo"
        '
        'id_testi
        '
        Me.id_testi.Location = New System.Drawing.Point(20, 225)
        Me.id_testi.Name = "id_testi"
        Me.id_testi.Size = New System.Drawing.Size(100, 20)
        Me.id_testi.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 250)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Gravedad"
        '
        'gravedad
        '
        Me.gravedad.Items.AddRange(New Object() {"Leve", "Grave", "Muy Grave"})
        Me.gravedad.Location = New System.Drawing.Point(20, 265)
        Me.gravedad.Name = "gravedad"
        Me.gravedad.Size = New System.Drawing.Size(100, 20)
        Me.gravedad.TabIndex = 13
        Me.gravedad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(140, 130)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Encargado"
        '
        'n_a_encar
        '
        Me.n_a_encar.Location = New System.Drawing.Point(140, 145)
        Me.n_a_encar.Name = "n_a_encar"
        Me.n_a_encar.Size = New System.Drawing.Size(200, 20)
        Me.n_a_encar.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(140, 170)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Trabajador"
        '
        'n_a_traba
        '
        Me.n_a_traba.Location = New System.Drawing.Point(140, 185)
        Me.n_a_traba.Name = "n_a_traba"
        Me.n_a_traba.Size = New System.Drawing.Size(200, 20)
        Me.n_a_traba.TabIndex = 17
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(140, 210)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Testigo"
        '
        'n_a_testi
        '
        Me.n_a_testi.Location = New System.Drawing.Point(140, 225)
        Me.n_a_testi.Name = "n_a_testi"
        Me.n_a_testi.Size = New System.Drawing.Size(200, 20)
        Me.n_a_testi.TabIndex = 19
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(360, 185)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.TabIndex = 20
        Me.CheckBox1.Text = "Trabajador no identificado"
        '
        'trabajador_no_identificado
        '
        Me.trabajador_no_identificado.Location = New System.Drawing.Point(360, 205)
        Me.trabajador_no_identificado.Name = "trabajador_no_identificado"
        Me.trabajador_no_identificado.Size = New System.Drawing.Size(180, 20)
        Me.trabajador_no_identificado.TabIndex = 21
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(140, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Tema"
        '
        'tema_p
        '
        Me.tema_p.Location = New System.Drawing.Point(140, 25)
        Me.tema_p.Name = "tema_p"
        Me.tema_p.Size = New System.Drawing.Size(400, 20)
        Me.tema_p.TabIndex = 23
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(140, 290)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Descripcion"
        '
        'desc_p
        '
        Me.desc_p.Location = New System.Drawing.Point(140, 305)
        Me.desc_p.Multiline = True
        Me.desc_p.Name = "desc_p"
        Me.desc_p.Size = New System.Drawing.Size(400, 100)
        Me.desc_p.TabIndex = 25
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(140, 60)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.TabIndex = 26
        Me.CheckBox2.Text = "Avisado el trabajador"
        '
        'aviso
        '
        Me.aviso.AutoSize = True
        Me.aviso.Location = New System.Drawing.Point(20, 440)
        Me.aviso.Name = "aviso"
        Me.aviso.TabIndex = 27
        Me.aviso.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(440, 425)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 27)
        Me.Button1.TabIndex = 28
        Me.Button1.Text = "Guardar"
        '
        'crear_parte_trabajo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(560, 470)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.id_part)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.fecha_p)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.hora_p)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.id_encar)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.id_traba)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.id_testi)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.gravedad)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.n_a_encar)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.n_a_traba)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.n_a_testi)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.trabajador_no_identificado)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.tema_p)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.desc_p)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.aviso)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "crear_parte_trabajo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Crear Parte de Trabajo"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents id_part As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents fecha_p As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents hora_p As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents id_encar As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents id_traba As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents id_testi As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents gravedad As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents n_a_encar As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents n_a_traba As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents n_a_testi As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents trabajador_no_identificado As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tema_p As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents desc_p As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents aviso As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
