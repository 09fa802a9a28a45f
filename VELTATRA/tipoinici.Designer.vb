<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tipoinici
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
        Me.t1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.t2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.t3 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.t4 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.t5 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.t6 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.t7 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.t8 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.t9 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Incidencia 1"
        '
        't1
        '
        Me.t1.Location = New System.Drawing.Point(20, 25)
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(250, 20)
        Me.t1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Incidencia 2"
        '
        't2
        '
        Me.t2.Location = New System.Drawing.Point(20, 65)
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(250, 20)
        Me.t2.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Incidencia 3"
        '
        't3
        '
        Me.t3.Location = New System.Drawing.Point(20, 105)
        Me.t3.Name = "t3"
        Me.t3.Size = New System.Drawing.Size(250, 20)
        Me.t3.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 130)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Incidencia 4"
        '
        't4
        '
        Me.t4.Location = New System.Drawing.Point(20, 145)
        Me.t4.Name = "t4"
        Me.t4.Size = New System.Drawing.Size(250, 20)
        Me.t4.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 170)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Incidencia 5"
        '
        't5
        '
        Me.t5.Location = New System.Drawing.Point(20, 185)
        Me.t5.Name = "t5"
        Me.t5.Size = New System.Drawing.Size(250, 20)
        Me.t5.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 210)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Incidencia 6"
        '
        't6
        '
        Me.t6.Location = New System.Drawing.Point(20, 225)
        Me.t6.Name = "t6"
        Me.t6.Size = New System.Drawing.Size(250, 20)
        Me.t6.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 250)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Incidencia 7"
        '
        't7
        '
        Me.t7.Location = New System.Drawing.Point(20, 265)
        Me.t7.Name = "t7"
        Me.t7.Size = New System.Drawing.Size(250, 20)
        Me.t7.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 290)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Incidencia 8"
        '
        't8
        '
        Me.t8.Location = New System.Drawing.Point(20, 305)
        Me.t8.Name = "t8"
        Me.t8.Size = New System.Drawing.Size(250, 20)
        Me.t8.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(20, 330)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Incidencia 9"
        '
        't9
        '
        Me.t9.Location = New System.Drawing.Point(20, 345)
        Me.t9.Name = "t9"
        Me.t9.Size = New System.Drawing.Size(250, 20)
        Me.t9.TabIndex = 17
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(20, 380)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 27)
        Me.Button1.TabIndex = 18
        Me.Button1.Text = "Guardar"
        '
        'tipoinici
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(300, 420)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.t1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.t2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.t3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.t4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.t5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.t6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.t7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.t8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.t9)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "tipoinici"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tipos de Incidencia"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents t1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents t2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents t3 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents t4 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents t5 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents t6 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents t7 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents t8 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents t9 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
