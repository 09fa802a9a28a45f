<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fichemp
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
        Me.usuariosempa = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.fechalistadosemp1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.fechalistadosemp2 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.MC1 = New System.Windows.Forms.MonthCalendar
        Me.MC2 = New System.Windows.Forms.MonthCalendar
        Me.Button2 = New System.Windows.Forms.Button
        Me.tretraso = New System.Windows.Forms.Label
        Me.tanticipo = New System.Windows.Forms.Label
        Me.thoras = New System.Windows.Forms.Label
        Me.DataGrid4 = New System.Windows.Forms.DataGridView
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Usuario"
        '
        'usuariosempa
        '
        Me.usuariosempa.Location = New System.Drawing.Point(13, 34)
        Me.usuariosempa.Name = "usuariosempa"
        Me.usuariosempa.Size = New System.Drawing.Size(120, 20)
        Me.usuariosempa.TabIndex = 1
        Me.usuariosempa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(147, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Desde dia"
        '
        'fechalistadosemp1
        '
        Me.fechalistadosemp1.Location = New System.Drawing.Point(147, 34)
        Me.fechalistadosemp1.Name = "fechalistadosemp1"
        Me.fechalistadosemp1.Size = New System.Drawing.Size(93, 20)
        Me.fechalistadosemp1.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(368, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Hasta dia"
        '
        'fechalistadosemp2
        '
        Me.fechalistadosemp2.Location = New System.Drawing.Point(368, 34)
        Me.fechalistadosemp2.Name = "fechalistadosemp2"
        Me.fechalistadosemp2.Size = New System.Drawing.Size(93, 20)
        Me.fechalistadosemp2.TabIndex = 5
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(559, 32)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(83, 24)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Buscar"
        '
        'MC1
        '
        Me.MC1.Location = New System.Drawing.Point(147, 58)
        Me.MC1.Name = "MC1"
        Me.MC1.TabIndex = 7
        Me.MC1.Visible = False
        '
        'MC2
        '
        Me.MC2.Location = New System.Drawing.Point(368, 58)
        Me.MC2.Name = "MC2"
        Me.MC2.TabIndex = 8
        Me.MC2.Visible = False
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(12, 199)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(113, 25)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "Exportar a Excel"
        '
        'tretraso
        '
        Me.tretraso.AutoSize = True
        Me.tretraso.Location = New System.Drawing.Point(150, 140)
        Me.tretraso.Name = "tretraso"
        Me.tretraso.TabIndex = 10
        '
        'tanticipo
        '
        Me.tanticipo.AutoSize = True
        Me.tanticipo.Location = New System.Drawing.Point(150, 160)
        Me.tanticipo.Name = "tanticipo"
        Me.tanticipo.TabIndex = 11
        '
        'thoras
        '
        Me.thoras.AutoSize = True
        Me.thoras.Location = New System.Drawing.Point(150, 180)
        Me.thoras.Name = "thoras"
        Me.thoras.TabIndex = 12
        '
        'DataGrid4
        '
        Me.DataGrid4.Location = New System.Drawing.Point(1, 230)
        Me.DataGrid4.Name = "DataGrid4"
        Me.DataGrid4.ReadOnly = True
        Me.DataGrid4.Size = New System.Drawing.Size(651, 360)
        Me.DataGrid4.TabIndex = 13
        '
        'fichemp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(654, 600)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.usuariosempa)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.fechalistadosemp1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.fechalistadosemp2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.MC1)
        Me.Controls.Add(Me.MC2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.tretraso)
        Me.Controls.Add(Me.tanticipo)
        Me.Controls.Add(Me.thoras)
        Me.Controls.Add(Me.DataGrid4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "fichemp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Listado de Fichajes Emparejados"
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents usuariosempa As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents fechalistadosemp1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents fechalistadosemp2 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents MC1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents MC2 As System.Windows.Forms.MonthCalendar
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents tretraso As System.Windows.Forms.Label
    Friend WithEvents tanticipo As System.Windows.Forms.Label
    Friend WithEvents thoras As System.Windows.Forms.Label
    Friend WithEvents DataGrid4 As System.Windows.Forms.DataGridView
End Class
