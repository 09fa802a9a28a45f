<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class listhorarios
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
        Me.horario = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.hentr1_0 = New System.Windows.Forms.TextBox
        Me.hsal1_0 = New System.Windows.Forms.TextBox
        Me.hentr2_0 = New System.Windows.Forms.TextBox
        Me.hsal2_0 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.hentr1_1 = New System.Windows.Forms.TextBox
        Me.hsal1_1 = New System.Windows.Forms.TextBox
        Me.hentr2_1 = New System.Windows.Forms.TextBox
        Me.hsal2_1 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.hentr1_2 = New System.Windows.Forms.TextBox
        Me.hsal1_2 = New System.Windows.Forms.TextBox
        Me.hentr2_2 = New System.Windows.Forms.TextBox
        Me.hsal2_2 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.hentr1_3 = New System.Windows.Forms.TextBox
        Me.hsal1_3 = New System.Windows.Forms.TextBox
        Me.hentr2_3 = New System.Windows.Forms.TextBox
        Me.hsal2_3 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.hentr1_4 = New System.Windows.Forms.TextBox
        Me.hsal1_4 = New System.Windows.Forms.TextBox
        Me.hentr2_4 = New System.Windows.Forms.TextBox
        Me.hsal2_4 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.hentr1_5 = New System.Windows.Forms.TextBox
        Me.hsal1_5 = New System.Windows.Forms.TextBox
        Me.hentr2_5 = New System.Windows.Forms.TextBox
        Me.hsal2_5 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.hentr1_6 = New System.Windows.Forms.TextBox
        Me.hsal1_6 = New System.Windows.Forms.TextBox
        Me.hentr2_6 = New System.Windows.Forms.TextBox
        Me.hsal2_6 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Horario"
        '
        'horario
        '
        Me.horario.Location = New System.Drawing.Point(80, 7)
        Me.horario.Name = "horario"
        Me.horario.Size = New System.Drawing.Size(80, 20)
        Me.horario.TabIndex = 1
        Me.horario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(100, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Entrada 1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(180, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Salida 1"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(260, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Entrada 2"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(340, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Salida 2"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Lunes"
        '
        'hentr1_0
        '
        Me.hentr1_0.Location = New System.Drawing.Point(100, 60)
        Me.hentr1_0.Name = "hentr1_0"
        Me.hentr1_0.Size = New System.Drawing.Size(60, 20)
        Me.hentr1_0.TabIndex = 7
        '
        'hsal1_0
        '
        Me.hsal1_0.Location = New System.Drawing.Point(180, 60)
        Me.hsal1_0.Name = "hsal1_0"
        Me.hsal1_0.Size = New System.Drawing.Size(60, 20)
        Me.hsal1_0.TabIndex = 8
        '
        'hentr2_0
        '
        Me.hentr2_0.Location = New System.Drawing.Point(260, 60)
        Me.hentr2_0.Name = "hentr2_0"
        Me.hentr2_0.Size = New System.Drawing.Size(60, 20)
        Me.hentr2_0.TabIndex = 9
        '
        'hsal2_0
        '
        Me.hsal2_0.Location = New System.Drawing.Point(340, 60)
        Me.hsal2_0.Name = "hsal2_0"
        Me.hsal2_0.Size = New System.Drawing.Size(60, 20)
        Me.hsal2_0.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 93)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Martes"
        '
        'hentr1_1
        '
        Me.hentr1_1.Location = New System.Drawing.Point(100, 90)
        Me.hentr1_1.Name = "hentr1_1"
        Me.hentr1_1.Size = New System.Drawing.Size(60, 20)
        Me.hentr1_1.TabIndex = 12
        '
        'hsal1_1
        '
        Me.hsal1_1.Location = New System.Drawing.Point(180, 90)
        Me.hsal1_1.Name = "hsal1_1"
        Me.hsal1_1.Size = New System.Drawing.Size(60, 20)
        Me.hsal1_1.TabIndex = 13
        '
        'hentr2_1
        '
        Me.hentr2_1.Location = New System.Drawing.Point(260, 90)
        Me.hentr2_1.Name = "hentr2_1"
        Me.hentr2_1.Size = New System.Drawing.Size(60, 20)
        Me.hentr2_1.TabIndex = 14
        '
        'hsal2_1
        '
        Me.hsal2_1.Location = New System.Drawing.Point(340, 90)
        Me.hsal2_1.Name = "hsal2_1"
        Me.hsal2_1.Size = New System.Drawing.Size(60, 20)
        Me.hsal2_1.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 123)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Miercoles"
        '
        'hentr1_2
        '
        Me.hentr1_2.Location = New System.Drawing.Point(100, 120)
        Me.hentr1_2.Name = "hentr1_2"
        Me.hentr1_2.Size = New System.Drawing.Size(60, 20)
        Me.hentr1_2.TabIndex = 17
        '
        'hsal1_2
        '
        Me.hsal1_2.Location = New System.Drawing.Point(180, 120)
        Me.hsal1_2.Name = "hsal1_2"
        Me.hsal1_2.Size = New System.Drawing.Size(60, 20)
        Me.hsal1_2.TabIndex = 18
        '
        'hentr2_2
        '
        Me.hentr2_2.Location = New System.Drawing.Point(260, 120)
        Me.hentr2_2.Name = "hentr2_2"
        Me.hentr2_2.Size = New System.Drawing.Size(60, 20)
        Me.hentr2_2.TabIndex = 19
        '
        'hsal2_2
        '
        Me.hsal2_2.Location = New System.Drawing.Point(340, 120)
        Me.hsal2_2.Name = "hsal2_2"
        Me.hsal2_2.Size = New System.Drawing.Size(60, 20)
        Me.hsal2_2.TabIndex = 20
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(20, 153)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Jueves"
        '
        'hentr1_3
        '
        Me.hentr1_3.Location = New System.Drawing.Point(100, 150)
        Me.hentr1_3.Name = "hentr1_3"
        Me.hentr1_3.Size = New System.Drawing.Size(60, 20)
        Me.hentr1_3.TabIndex = 22
        '
        'hsal1_3
        '
        Me.hsal1_3.Location = New System.Drawing.Point(180, 150)
        Me.hsal1_3.Name = "hsal1_3"
        Me.hsal1_3.Size = New System.Drawing.Size(60, 20)
        Me.hsal1_3.TabIndex = 23
        '
        'hentr2_3
        '
        Me.hentr2_3.Location = New System.Drawing.Point(260, 150)
        Me.hentr2_3.Name = "hentr2_3"
        Me.hentr2_3.Size = New System.Drawing.Size(60, 20)
        Me.hentr2_3.TabIndex = 24
        '
        'hsal2_3
        '
        Me.hsal2_3.Location = New System.Drawing.Point(340, 150)
        Me.hsal2_3.Name = "hsal2_3"
        Me.hsal2_3.Size = New System.Drawing.Size(60, 20)
        Me.hsal2_3.TabIndex = 25
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(20, 183)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Viernes"
        '
        'hentr1_4
        '
        Me.hentr1_4.Location = New System.Drawing.Point(100, 180)
        Me.hentr1_4.Name = "hentr1_4"
        Me.hentr1_4.Size = New System.Drawing.Size(60, 20)
        Me.hentr1_4.TabIndex = 27
        '
        'hsal1_4
        '
        Me.hsal1_4.Location = New System.Drawing.Point(180, 180)
        Me.hsal1_4.Name = "hsal1_4"
        Me.hsal1_4.Size = New System.Drawing.Size(60, 20)
        Me.hsal1_4.TabIndex = 28
        '
        'hentr2_4
        '
        Me.hentr2_4.Location = New System.Drawing.Point(260, 180)
        Me.hentr2_4.Name = "hentr2_4"
        Me.hentr2_4.Size = New System.Drawing.Size(60, 20)
        Me.hentr2_4.TabIndex = 29
        '
        'hsal2_4
        '
        Me.hsal2_4.Location = New System.Drawing.Point(340, 180)
        Me.hsal2_4.Name = "hsal2_4"
        Me.hsal2_4.Size = New System.Drawing.Size(60, 20)
        Me.hsal2_4.TabIndex = 30
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(20, 213)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "Sabado"
        '
        'hentr1_5
        '
        Me.hentr1_5.Location = New System.Drawing.Point(100, 210)
        Me.hentr1_5.Name = "hentr1_5"
        Me.hentr1_5.Size = New System.Drawing.Size(60, 20)
        Me.hentr1_5.TabIndex = 32
        '
        'hsal1_5
        '
        Me.hsal1_5.Location = New System.Drawing.Point(180, 210)
        Me.hsal1_5.Name = "hsal1_5"
        Me.hsal1_5.Size = New System.Drawing.Size(60, 20)
        Me.hsal1_5.TabIndex = 33
        '
        'hentr2_5
        '
        Me.hentr2_5.Location = New System.Drawing.Point(260, 210)
        Me.hentr2_5.Name = "hentr2_5"
        Me.hentr2_5.Size = New System.Drawing.Size(60, 20)
        Me.hentr2_5.TabIndex = 34
        '
        'hsal2_5
        '
        Me.hsal2_5.Location = New System.Drawing.Point(340, 210)
        Me.hsal2_5.Name = "hsal2_5"
        Me.hsal2_5.Size = New System.Drawing.Size(60, 20)
        Me.hsal2_5.TabIndex = 35
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(20, 243)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 36
        Me.Label12.Text = "Domingo"
        '
        'hentr1_6
        '
        Me.hentr1_6.Location = New System.Drawing.Point(100, 240)
        Me.hentr1_6.Name = "hentr1_6"
        Me.hentr1_6.Size = New System.Drawing.Size(60, 20)
        Me.hentr1_6.TabIndex = 37
        '
        'hsal1_6
        '
        Me.hsal1_6.Location = New System.Drawing.Point(180, 240)
        Me.hsal1_6.Name = "hsal1_6"
        Me.hsal1_6.Size = New System.Drawing.Size(60, 20)
        Me.hsal1_6.TabIndex = 38
        '
        'hentr2_6
        '
        Me.hentr2_6.Location = New System.Drawing.Point(260, 240)
        Me.hentr2_6.Name = "hentr2_6"
        Me.hentr2_6.Size = New System.Drawing.Size(60, 20)
        Me.hentr2_6.TabIndex = 39
        '
        'hsal2_6
        '
        Me.hsal2_6.Location = New System.Drawing.Point(340, 240)
        Me.hsal2_6.Name = "hsal2_6"
        Me.hsal2_6.Size = New System.Drawing.Size(60, 20)
        Me.hsal2_6.TabIndex = 40
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(340, 290)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 27)
        Me.Button1.TabIndex = 41
        Me.Button1.Text = "Guardar"
        '
        'listhorarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(480, 330)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.horario)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.hentr1_0)
        Me.Controls.Add(Me.hsal1_0)
        Me.Controls.Add(Me.hentr2_0)
        Me.Controls.Add(Me.hsal2_0)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.hentr1_1)
        Me.Controls.Add(Me.hsal1_1)
        Me.Controls.Add(Me.hentr2_1)
        Me.Controls.Add(Me.hsal2_1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.hentr1_2)
        Me.Controls.Add(Me.hsal1_2)
        Me.Controls.Add(Me.hentr2_2)
        Me.Controls.Add(Me.hsal2_2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.hentr1_3)
        Me.Controls.Add(Me.hsal1_3)
        Me.Controls.Add(Me.hentr2_3)
        Me.Controls.Add(Me.hsal2_3)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.hentr1_4)
        Me.Controls.Add(Me.hsal1_4)
        Me.Controls.Add(Me.hentr2_4)
        Me.Controls.Add(Me.hsal2_4)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.hentr1_5)
        Me.Controls.Add(Me.hsal1_5)
        Me.Controls.Add(Me.hentr2_5)
        Me.Controls.Add(Me.hsal2_5)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.hentr1_6)
        Me.Controls.Add(Me.hsal1_6)
        Me.Controls.Add(Me.hentr2_6)
        Me.Controls.Add(Me.hsal2_6)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "listhorarios"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Listado de Horarios"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents horario As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents hentr1_0 As System.Windows.Forms.TextBox
    Friend WithEvents hsal1_0 As System.Windows.Forms.TextBox
    Friend WithEvents hentr2_0 As System.Windows.Forms.TextBox
    Friend WithEvents hsal2_0 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents hentr1_1 As System.Windows.Forms.TextBox
    Friend WithEvents hsal1_1 As System.Windows.Forms.TextBox
    Friend WithEvents hentr2_1 As System.Windows.Forms.TextBox
    Friend WithEvents hsal2_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents hentr1_2 As System.Windows.Forms.TextBox
    Friend WithEvents hsal1_2 As System.Windows.Forms.TextBox
    Friend WithEvents hentr2_2 As System.Windows.Forms.TextBox
    Friend WithEvents hsal2_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents hentr1_3 As System.Windows.Forms.TextBox
    Friend WithEvents hsal1_3 As System.Windows.Forms.TextBox
    Friend WithEvents hentr2_3 As System.Windows.Forms.TextBox
    Friend WithEvents hsal2_3 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents hentr1_4 As System.Windows.Forms.TextBox
    Friend WithEvents hsal1_4 As System.Windows.Forms.TextBox
    Friend WithEvents hentr2_4 As System.Windows.Forms.TextBox
    Friend WithEvents hsal2_4 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents hentr1_5 As System.Windows.Forms.TextBox
    Friend WithEvents hsal1_5 As System.Windows.Forms.TextBox
    Friend WithEvents hentr2_5 As System.Windows.Forms.TextBox
    Friend WithEvents hsal2_5 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents hentr1_6 As System.Windows.Forms.TextBox
    Friend WithEvents hsal1_6 As System.Windows.Forms.TextBox
    Friend WithEvents hentr2_6 As System.Windows.Forms.TextBox
    Friend WithEvents hsal2_6 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
