<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sirenas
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
        Me.h1_1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.h2_1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.h3_1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.h4_1 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.h5_1 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.h6_1 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.h7_1 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.h8_1 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.h9_1 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.h10_1 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Hora 1 (HH:mm)"
        '
        'h1_1
        '
        Me.h1_1.Location = New System.Drawing.Point(20, 25)
        Me.h1_1.Name = "h1_1"
        Me.h1_1.Size = New System.Drawing.Size(80, 20)
        Me.h1_1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Hora 2 (HH:mm)"
        '
        'h2_1
        '
        Me.h2_1.Location = New System.Drawing.Point(20, 65)
        Me.h2_1.Name = "h2_1"
        Me.h2_1.Size = New System.Drawing.Size(80, 20)
        Me.h2_1.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Hora 3 (HH:mm)"
        '
        'h3_1
        '
        Me.h3_1.Location = New System.Drawing.Point(20, 105)
        Me.h3_1.Name = "h3_1"
        Me.h3_1.Size = New System.Drawing.Size(80, 20)
        Me.h3_1.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 130)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Hora 4 (HH:mm)"
        '
        'h4_1
        '
        Me.h4_1.Location = New System.Drawing.Point(20, 145)
        Me.h4_1.Name = "h4_1"
        Me.h4_1.Size = New System.Drawing.Size(80, 20)
        Me.h4_1.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 170)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Hora 5 (HH:mm)"
        '
        'h5_1
        '
        Me.h5_1.Location = New System.Drawing.Point(20, 185)
        Me.h5_1.Name = "h5_1"
        Me.h5_1.Size = New System.Drawing.Size(80, 20)
        Me.h5_1.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(170, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Hora 6 (HH:mm)"
        '
        'h6_1
        '
        Me.h6_1.Location = New System.Drawing.Point(170, 25)
        Me.h6_1.Name = "h6_1"
        Me.h6_1.Size = New System.Drawing.Size(80, 20)
        Me.h6_1.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(170, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Hora 7 (HH:mm)"
        '
        'h7_1
        '
        Me.h7_1.Location = New System.Drawing.Point(170, 65)
        Me.h7_1.Name = "h7_1"
        Me.h7_1.Size = New System.Drawing.Size(80, 20)
        Me.h7_1.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(170, 90)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Hora 8 (HH:mm)"
        '
        'h8_1
        '
        Me.h8_1.Location = New System.Drawing.Point(170, 105)
        Me.h8_1.Name = "h8_1"
        Me.h8_1.Size = New System.Drawing.Size(80, 20)
        Me.h8_1.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(170, 130)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Hora 9 (HH:mm)"
        '
        'h9_1
        '
        Me.h9_1.Location = New System.Drawing.Point(170, 145)
        Me.h9_1.Name = "h9_1"
        Me.h9_1.Size = New System.Drawing.Size(80, 20)
        Me.h9_1.TabIndex = 17
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(170, 170)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Hora 10 (HH:mm)"
        '
        'h10_1
        '
        Me.h10_1.Location = New System.Drawing.Point(170, 185)
        Me.h10_1.Name = "h10_1"
        Me.h10_1.Size = New System.Drawing.Size(80, 20)
        Me.h10_1.TabIndex = 19
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(20, 210)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Duracion"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(20, 225)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(80, 20)
        Me.TextBox1.TabIndex = 21
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(170, 240)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 27)
        Me.Button1.TabIndex = 22
        Me.Button1.Text = "Aceptar"
        '
        'sirenas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(330, 300)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.h1_1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.h2_1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.h3_1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.h4_1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.h5_1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.h6_1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.h7_1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.h8_1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.h9_1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.h10_1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "sirenas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sirenas"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents h1_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents h2_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents h3_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents h4_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents h5_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents h6_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents h7_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents h8_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents h9_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents h10_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
