''' <summary>
''' Lets the user pick a date range with two calendars, builds a totals table through form1, and
''' then exports or prints the DataGrid4 grid. Button1 has to run first, because it is what enables
''' the export and print buttons. Printing relies on shared fields: Button3_Click stores the grid
''' and its row and column counts, and prt_PrintPage is called once per page. The field f holds the
''' next row to print, so each page continues where the previous one stopped.
''' </summary>
Public Class fichtotal
    Dim f As Integer
    Dim c As Integer
    Dim Filas
    Dim Columnas

    Dim datgr As DataGridView

    ''' <summary>
    ''' Opening the calendar is the only way offered to choose the start date; MC1_DateChanged
    ''' writes the selection back into this box.
    ''' </summary>
    Private Sub fechalistados1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistadosemp1.Click
        MC1.Visible = True
    End Sub

    Private Sub fechalistados1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistadosemp1.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub fechalistados1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistadosemp1.TextChanged

    End Sub

    Private Sub fechalistados2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistadosemp2.Click
        MC2.Visible = True
    End Sub

    Private Sub fechalistados2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistadosemp2.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub fechalistados2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistadosemp2.TextChanged

    End Sub


    ''' <summary>
    ''' Writes the chosen start date as zero-padded year-month-day text, the same text that appears
    ''' later in the printed footer.
    ''' </summary>
    Private Sub MC1_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC1.DateChanged
        fechalistadosemp1.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC2_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC2.DateChanged
        fechalistadosemp2.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    ''' <summary>
    ''' The calendar is hidden again as soon as it loses focus, so it only shows while a date is
    ''' being chosen.
    ''' </summary>
    Private Sub MC1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MC1.LostFocus
        MC1.Visible = False
    End Sub

    Private Sub MC2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MC2.LostFocus
        MC2.Visible = False
    End Sub

   
    Private Sub usuariosempa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.KeyChar = ""
    End Sub
    Private Sub usuariosempa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Export and printing are enabled only after the totals table is built, so neither can run
    ''' from this form before Button1 has been pressed.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        form1.creartablatempfichajestotales()
        Button2.Enabled = True
        Button3.Enabled = True
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
    End Sub

    Private Sub DataGrid4_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        form1.Exportar(DataGrid4)
    End Sub

    Private Sub fichemp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' A blank printer name or the entry Ninguna means no printer was chosen, so printing is
        ' refused.
        If (form1.impre.Text = "" Or form1.impre.Text = "Ninguna") Then
            MsgBox("Por favor, primero seleccione impresora")
        Else

            ' prt_PrintPage reads these fields on every page, so they must be set before Print
            ' starts.
            datgr = DataGrid4

            Filas = datgr.RowCount
            Columnas = datgr.ColumnCount


            Dim Pd As New Drawing.Printing.PrintDocument

            Pd.PrinterSettings.PrinterName = form1.impre.Text


            ' Establecemos el evento al que haremos caso, justo lo que queremos que ocurra.
            AddHandler Pd.PrintPage, AddressOf prt_PrintPage
            ' Imprimimos.
            Try
                ' Print raises PrintPage repeatedly until the handler sets HasMorePages to False;
                ' any exception is shown in full in a message box.
                Pd.Print()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            ' Resetting the row cursor after printing lets the next print start again from the
            ' first row.
            f = 0

        End If
    End Sub

    ''' <summary>
    ''' Draws one page: the logo, the title, company details taken from the empresa form, a header
    ''' row of column names, as many grid rows as fit, and a footer with the date filter.
    ''' </summary>
    Private Sub prt_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim y As Single = e.MarginBounds.Top
        Dim Pos1 As New PointF()
        Dim body As New Font("Arial", 14, FontStyle.Bold)
        Dim bodyp As New Font("Arial", 8, FontStyle.Bold)
        Dim normal As Font
        Dim FiledeImagen As System.Drawing.Image
        ' The logo is loaded from the Resources folder beside the executable on every page and is
        ' disposed at the end of the handler.
        FiledeImagen = Drawing.Image.FromFile(IO.Path.Combine(Application.StartupPath, "Resources", "logotipo2.jpg"))

        Pos1.X = 15
        Pos1.Y = 15
        e.Graphics.DrawImage(FiledeImagen, Pos1)

        e.Graphics.DrawString("VELTEVIK - Listado de Fichajes Totales", body, Brushes.Black, 130, 120)
        y = y + body.GetHeight(e.Graphics)

        normal = New Font("Arial", 8, FontStyle.Regular)
        e.Graphics.DrawString(empresa.nempresa.Text, normal, Brushes.Black, 500, 35)

        y = y + normal.GetHeight(e.Graphics)

        e.Graphics.DrawString(empresa.nif.Text, normal, Brushes.Black, 500, 50)
        y = y + normal.GetHeight(e.Graphics)

        e.Graphics.DrawString(empresa.direccion.Text, normal, Brushes.Black, 500, 65)
        y = y + normal.GetHeight(e.Graphics)

        e.Graphics.DrawString(empresa.telefono.Text, normal, Brushes.Black, 500, 80)
        y = y + normal.GetHeight(e.Graphics)

       

        ' The heights added to y above are discarded, and the column header always starts at a
        ' fixed 175.
        y = 175
        Dim posColumna As Integer = 10

            ' Column widths are fixed at 30 for the first column, 70 for the second, 200 for the
            ' third and 80 for each later one. Starting from 10, columns therefore begin at 10,
            ' 40, 110, 310, 390 and so on, and the data rows repeat the same steps so values line
            ' up under their headers.
            For c = 0 To Columnas - 1
                e.Graphics.DrawString(datgr.Columns(c).Name, bodyp, Brushes.Black, posColumna, y)
                If c = 0 Then
                    posColumna = posColumna + 30
                ElseIf c = 1 Then
                    posColumna = posColumna + 70

                ElseIf c = 2 Then
                    posColumna = posColumna + 200
                Else
                    posColumna = posColumna + 80

                End If
            Next

        y = y + normal.GetHeight(e.Graphics)

        posColumna = 10


        ' Rows are drawn from f onward until the grid runs out or y reaches 1100, which leaves
        ' room for the footer at 1140. Because f is a field, the next call continues from the
        ' first row not yet printed.
        While f < Filas And y < 1100

            For c = 0 To Columnas - 1

                e.Graphics.DrawString(datgr.Item(c, f).Value, normal, Brushes.Black, posColumna, y)

                If c = 0 Then
                    posColumna = posColumna + 30
                ElseIf c = 1 Then
                    posColumna = posColumna + 70

                ElseIf c = 2 Then
                    posColumna = posColumna + 200
                Else
                    posColumna = posColumna + 80

                End If

            Next

            y = y + normal.GetHeight(e.Graphics)

            ' Each new row starts again at the left margin.
            posColumna = 10

            f = f + 1

        End While
        e.Graphics.DrawString("Informe Generado por VELTEVIK  el dia: " & Now.ToString & " - Filtro de busqueda desde el " & fechalistadosemp1.Text & " hasta el " & fechalistadosemp2.Text, normal, Brushes.Black, 10, 1140)
        y = y + normal.GetHeight(e.Graphics)

        ' A new page is requested only while rows remain. For example, with 60 rows and 45 fitting
        ' on the first page, f is 45 here, so a second page prints rows 45 to 59 and then stops.
        If (f < Filas) Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
        ' The logo and fonts are created again on each page, so they are released here before the
        ' next page is drawn.
        FiledeImagen.Dispose()
        body.Dispose()
        bodyp.Dispose()
        normal.Dispose()
    End Sub
End Class
