<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class altausuario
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
        Me.codalta = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.faltaalta = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Ntarjeta = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.nombrealta = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.apellidosalta = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.telefonoalta = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.emailalta = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ANACIMIENTOALTA = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.CARGOALTA = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.INFOEXTRAALTA = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.departamentoALTA = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.seccionalta = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.horarioALTA = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Codigo"
        '
        'codalta
        '
        Me.codalta.Location = New System.Drawing.Point(20, 25)
        Me.codalta.Name = "codalta"
        Me.codalta.ReadOnly = True
        Me.codalta.Size = New System.Drawing.Size(160, 20)
        Me.codalta.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Fecha Alta"
        '
        'faltaalta
        '
        Me.faltaalta.Location = New System.Drawing.Point(20, 65)
        Me.faltaalta.Name = "faltaalta"
        Me.faltaalta.Size = New System.Drawing.Size(160, 20)
        Me.faltaalta.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "N. Tarjeta"
        '
        'Ntarjeta
        '
        Me.Ntarjeta.Location = New System.Drawing.Point(20, 105)
        Me.Ntarjeta.Name = "Ntarjeta"
        Me.Ntarjeta.Size = New System.Drawing.Size(160, 20)
        Me.Ntarjeta.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 130)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Nombre"
        '
        'nombrealta
        '
        Me.nombrealta.Location = New System.Drawing.Point(20, 145)
        Me.nombrealta.Name = "nombrealta"
        Me.nombrealta.Size = New System.Drawing.Size(160, 20)
        Me.nombrealta.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 170)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Apellidos"
        '
        'apellidosalta
        '
        Me.apellidosalta.Location = New System.Drawing.Point(20, 185)
        Me.apellidosalta.Name = "apellidosalta"
        Me.apellidosalta.Size = New System.Drawing.Size(160, 20)
        Me.apellidosalta.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 210)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Telefono"
        '
        'telefonoalta
        '
        Me.telefonoalta.Location = New System.Drawing.Point(20, 225)
        Me.telefonoalta.Name = "telefonoalta"
        Me.telefonoalta.Size = New System.Drawing.Size(160, 20)
        Me.telefonoalta.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 250)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Email"
        '
        'emailalta
        '
        Me.emailalta.Location = New System.Drawing.Point(20, 265)
        Me.emailalta.Name = "emailalta"
        Me.emailalta.Size = New System.Drawing.Size(160, 20)
        Me.emailalta.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 290)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Año Nacimiento"
        '
        'ANACIMIENTOALTA
        '
        Me.ANACIMIENTOALTA.Location = New System.Drawing.Point(20, 305)
        Me.ANACIMIENTOALTA.Name = "ANACIMIENTOALTA"
        Me.ANACIMIENTOALTA.Size = New System.Drawing.Size(160, 20)
        Me.ANACIMIENTOALTA.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(20, 330)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Cargo"
        '
        'CARGOALTA
        '
        Me.CARGOALTA.Location = New System.Drawing.Point(20, 345)
        Me.CARGOALTA.Name = "CARGOALTA"
        Me.CARGOALTA.Size = New System.Drawing.Size(160, 20)
        Me.CARGOALTA.TabIndex = 17
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(220, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Info Extra"
        '
        'INFOEXTRAALTA
        '
        Me.INFOEXTRAALTA.Location = New System.Drawing.Point(220, 25)
        Me.INFOEXTRAALTA.Name = "INFOEXTRAALTA"
        Me.INFOEXTRAALTA.Size = New System.Drawing.Size(160, 20)
        Me.INFOEXTRAALTA.TabIndex = 19
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(220, 50)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Departamento"
        '
        'departamentoALTA
        '
        Me.departamentoALTA.Location = New System.Drawing.Point(220, 65)
        Me.departamentoALTA.Name = "departamentoALTA"
        Me.departamentoALTA.Size = New System.Drawing.Size(160, 20)
        Me.departamentoALTA.TabIndex = 21
        Me.departamentoALTA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(220, 90)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Seccion"
        '
        'seccionalta
        '
        Me.seccionalta.Location = New System.Drawing.Point(220, 105)
        Me.seccionalta.Name = "seccionalta"
        Me.seccionalta.Size = New System.Drawing.Size(160, 20)
        Me.seccionalta.TabIndex = 23
        Me.seccionalta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(220, 130)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Horario"
        '
        'horarioALTA
        '
        Me.horarioALTA.Location = New System.Drawing.Point(220, 145)
        Me.horarioALTA.Name = "horarioALTA"
        Me.horarioALTA.Size = New System.Drawing.Size(160, 20)
        Me.horarioALTA.TabIndex = 25
        Me.horarioALTA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(220, 170)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "Password"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(220, 185)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox1.Size = New System.Drawing.Size(160, 20)
        Me.TextBox1.TabIndex = 27
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(220, 220)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.TabIndex = 28
        Me.CheckBox1.Text = "Activo"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(220, 480)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(160, 27)
        Me.Button1.TabIndex = 29
        Me.Button1.Text = "Guardar"
        '
        'altausuario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(420, 560)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.codalta)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.faltaalta)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Ntarjeta)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.nombrealta)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.apellidosalta)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.telefonoalta)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.emailalta)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ANACIMIENTOALTA)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.CARGOALTA)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.INFOEXTRAALTA)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.departamentoALTA)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.seccionalta)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.horarioALTA)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "altausuario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alta de Usuario"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents codalta As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents faltaalta As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Ntarjeta As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nombrealta As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents apellidosalta As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents telefonoalta As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents emailalta As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ANACIMIENTOALTA As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CARGOALTA As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents INFOEXTRAALTA As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents departamentoALTA As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents seccionalta As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents horarioALTA As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
