' Maintains terminal records in the MySQL table confiterminales, relying on form1 for inserts,
' updates, list refresh and the shared connection dbCon_local. There are two entry paths, and both
' are checked the same way: a description and an IP must be non-empty before form1.nuevoterminal
' (new-entry fields) or form1.guardarterminal (edit fields) is called. Either call is followed by
' form1.recuperar_confiterminales. Clicking a grid row takes the ID from its first cell, queries
' the table through dbCon_local, copies ID, IP and description into the edit fields and enables
' guardep. A checkbox writes a flag straight into application settings.
Imports MySql.Data.MySqlClient

Public Class confiterminal

    ''' <summary>
    ''' Closing a dialog only hides it: this instance keeps its values for the next time it is shown.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' The description is checked before the IP, so when both are empty only the description
    ''' message appears. After form1 adds the terminal and reloads the list, the code and
    ''' description boxes are cleared, but TextBox1 keeps its text.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


        If descdepartamento.Text = "" Then


            MsgBox("Introduzca Descripcion del Terminal")


        Else
            If TextBox1.Text = "" Then
                MsgBox("Introduzca la IP del Terminal")

            Else

                form1.nuevoterminal()
                form1.recuperar_confiterminales()
                coddepartamento.Text = ""
                descdepartamento.Text = ""
            End If

        End If

    End Sub

    Private Sub DataGrid2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid2.CellClick
        ' A click on a column header comes with row index -1 and loads nothing.
        If e.RowIndex < 0 Then Exit Sub
        ' Column 0 must hold the ID. Only that value is used, and the rest of the row is fetched
        ' again from the database.
        Dim dat As Object = DataGrid2.Rows(e.RowIndex).Cells(0).Value
        ' Closing first leaves the shared connection in a known state, because Open on an already
        ' open connection throws. The Exit Sub inside the read loop returns without closing it.
        If form1.dbCon_local Is Nothing = False Then
            form1.dbCon_local.Close()
        End If

        Try
            form1.dbCon_local.Open()
        Catch myerror As MySqlException
            MsgBox(myerror.Message)
            Exit Sub
        End Try

        Dim cmd As New MySqlCommand
        With cmd

            .Connection = form1.dbCon_local
            .CommandText = "SELECT * FROM `confiterminales` WHERE `ID`=@id;"
            ' Str reserves a leading sign position for numbers, so an ID of 7 is sent as the text
            ' " 7".
            .Parameters.AddWithValue("@id", Str(dat))

            .CommandType = CommandType.Text
        End With
        Try
            Dim reader As IDataReader = cmd.ExecuteReader()

            ' If several rows match, the fields end up holding the last one. If none match,
            ' nothing is copied and guardep keeps its previous state.
            Do While reader.Read()


                Try

                    coddepartamenton.Text = reader("ID")

                    ' A failed read here, such as a NULL column that cannot become a String, is
                    ' ignored, and the box keeps the text from the previous selection.
                    Try
                        TextBox2.Text = reader("ip")
                    Catch


                    End Try
                    Try
                        descdepartamenton.Text = reader("descripcion")
                    Catch


                    End Try


                    ' This is the only place in this class that enables guardep, so saving is
                    ' reachable only after a row's ID has been copied.
                    guardep.Enabled = True

                Catch w As Exception
                    ' Exiting here skips the Close at the end of the method, so the next lookup
                    ' depends on the close-before-open step.
                    MessageBox.Show(w.Message)
                    Exit Sub

                End Try

            Loop


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Runs after the loop whether or not the query threw, because the outer Catch only reports
        ' the error.
        form1.dbCon_local.Close()

    End Sub

    ''' <summary>
    ''' Repeats the lookup in DataGrid2_CellClick. One mouse gesture can raise several of these grid
    ''' events, and each one reruns the query and refills the same fields.
    ''' </summary>
    Private Sub DataGrid2_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid2.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        Dim dat As Object = DataGrid2.Rows(e.RowIndex).Cells(0).Value
        If form1.dbCon_local Is Nothing = False Then
            form1.dbCon_local.Close()
        End If

        Try
            form1.dbCon_local.Open()
        Catch myerror As MySqlException
            MsgBox(myerror.Message)
            Exit Sub
        End Try

        Dim cmd As New MySqlCommand
        With cmd

            .Connection = form1.dbCon_local
            .CommandText = "SELECT * FROM `confiterminales` WHERE `ID`=@id;"
            .Parameters.AddWithValue("@id", Str(dat))

            .CommandType = CommandType.Text
        End With
        Try
            Dim reader As IDataReader = cmd.ExecuteReader()

            Do While reader.Read()


                Try

                    coddepartamenton.Text = reader("ID")

                    Try
                        TextBox2.Text = reader("ip")
                    Catch


                    End Try
                    Try
                        descdepartamenton.Text = reader("descripcion")
                    Catch


                    End Try


                    guardep.Enabled = True

                Catch w As Exception
                    MessageBox.Show(w.Message)
                    Exit Sub

                End Try

            Loop


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        form1.dbCon_local.Close()
    End Sub

    ''' <summary>
    ''' Same lookup as DataGrid2_CellClick, run for a double click on cell content.
    ''' </summary>
    Private Sub DataGrid2_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid2.CellContentDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim dat As Object = DataGrid2.Rows(e.RowIndex).Cells(0).Value
        If form1.dbCon_local Is Nothing = False Then
            form1.dbCon_local.Close()
        End If

        Try
            form1.dbCon_local.Open()
        Catch myerror As MySqlException
            MsgBox(myerror.Message)
            Exit Sub
        End Try

        Dim cmd As New MySqlCommand
        With cmd

            .Connection = form1.dbCon_local
            .CommandText = "SELECT * FROM `confiterminales` WHERE `ID`=@id;"
            .Parameters.AddWithValue("@id", Str(dat))

            .CommandType = CommandType.Text
        End With
        Try
            Dim reader As IDataReader = cmd.ExecuteReader()

            Do While reader.Read()


                Try

                    coddepartamenton.Text = reader("ID")

                    Try
                        TextBox2.Text = reader("ip")
                    Catch


                    End Try
                    Try
                        descdepartamenton.Text = reader("descripcion")
                    Catch


                    End Try


                    guardep.Enabled = True

                Catch w As Exception
                    MessageBox.Show(w.Message)
                    Exit Sub

                End Try

            Loop


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        form1.dbCon_local.Close()
    End Sub

    ''' <summary>
    ''' Same lookup as DataGrid2_CellClick, run for a double click anywhere in a cell.
    ''' </summary>
    Private Sub DataGrid2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid2.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim dat As Object = DataGrid2.Rows(e.RowIndex).Cells(0).Value
        If form1.dbCon_local Is Nothing = False Then
            form1.dbCon_local.Close()
        End If

        Try
            form1.dbCon_local.Open()
        Catch myerror As MySqlException
            MsgBox(myerror.Message)
            Exit Sub
        End Try

        Dim cmd As New MySqlCommand
        With cmd

            .Connection = form1.dbCon_local
            .CommandText = "SELECT * FROM `confiterminales` WHERE `ID`=@id;"
            .Parameters.AddWithValue("@id", Str(dat))

            .CommandType = CommandType.Text
        End With
        Try
            Dim reader As IDataReader = cmd.ExecuteReader()

            Do While reader.Read()


                Try

                    coddepartamenton.Text = reader("ID")

                    Try
                        TextBox2.Text = reader("ip")
                    Catch


                    End Try
                    Try
                        descdepartamenton.Text = reader("descripcion")
                    Catch


                    End Try


                    guardep.Enabled = True

                Catch w As Exception
                    MessageBox.Show(w.Message)
                    Exit Sub

                End Try

            Loop


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        form1.dbCon_local.Close()
    End Sub

    ''' <summary>
    ''' Saves edits to a terminal loaded from the grid, checking description before IP, then has
    ''' form1 save and reload the list. Unlike Button1_Click, it leaves the fields filled.
    ''' </summary>
    Private Sub guardep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guardep.Click
        If descdepartamenton.Text = "" Then


            MsgBox("Introduzca Descripcion del Terminal")


        Else
            If TextBox2.Text = "" Then
                MsgBox("Introduzca la IP del Terminal")

            Else

                form1.guardarterminal()
                form1.recuperar_confiterminales()

            End If
        End If

    End Sub

    ''' <summary>
    ''' Stores the flag as the string "1" or "0" rather than a Boolean, and calls Save at once so
    ''' the choice is persisted and not only kept for the current session.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Dim dat As String
        If CheckBox1.Checked = True Then
            dat = "1"


        Else
            dat = "0"


        End If


        My.Settings.controlar_seguidos = dat
        My.Settings.Save()


    End Sub


End Class
