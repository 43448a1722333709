''' <summary>
''' The jobs of Prueba's AQL register, through the real Prueba.Form1 on the Jet/Access stand-in,
''' each on a database of its own.
''' </summary>
Public Class PruebaTests

    <Fact>
    Public Sub OnStartTheNumberIsTheLastIdPlusOne()
        ' Each test makes its own AqlDatabase inside Using, so the records added here reach no
        ' other test.
        Using database As New AqlDatabase()
            ' With no records, the first number is expected to be 1.
            Ui.WithForm(Of Prueba.Form1)(Sub(form) Assert.Equal("1", form.txtnumero.Text))
            database.Add(3, "A1", "Normal", "Aceptado")
            database.Add(7, "A1", "Normal", "Aceptado")
            ' With IDs 3 and 7 stored, the number is expected to be 8, the highest ID plus one.
            ' Counting the records plus one would give 3.
            Ui.WithForm(Of Prueba.Form1)(Sub(form) Assert.Equal("8", form.txtnumero.Text))
        End Using
    End Sub

    <Fact>
    Public Sub ACodeTellsWhetherItIsRegistered()
        Using database As New AqlDatabase()
            ' VIEJO is stored with the level Ajustada. NUEVO has no record, so it is expected to
            ' get Normal.
            database.Add(1, "VIEJO", "Ajustada", "Aceptado")
            Ui.WithForm(Of Prueba.Form1)(Sub(form)
                         form.txtcodigo.Text = "NUEVO"
                         Assert.Equal("Codigo no registrado, AQL Normal...", form.txtInfoSys.Text)
                         Assert.Equal("Normal", form.txtnivel.Text)
                         form.txtcodigo.Text = "VIEJO"
                         Assert.Equal("El codigo ya cuenta con un nivel de inspeccion...", form.txtInfoSys.Text)
                         ' Clearing the code is expected to bring back the info box's default
                         ' text.
                         form.txtcodigo.Text = ""
                         Assert.Equal("Informacion del sistema ANSI...", form.txtInfoSys.Text)
                     End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub AceptadoAndRechazadoSetTheStatus()
        Using database As New AqlDatabase()
            Ui.WithForm(Of Prueba.Form1)(Sub(form)
                         ' txtaceptado and txtrechazado are clicked like buttons, and each click
                         ' is expected to overwrite the status left by the other.
                         Ui.Click(form.txtaceptado)
                         Assert.Equal("Aceptado", form.txtstatus.Text)
                         Ui.Click(form.txtrechazado)
                         Assert.Equal("Rechazado", form.txtstatus.Text)
                     End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub GuardarStoresTheRecordAndShowsTheNextNumber()
        Using database As New AqlDatabase()
            ' Record 1 exists, so the save is expected to store ID 2 and then show 3 as the next
            ' number.
            database.Add(1, "VIEJO", "Normal", "Aceptado")
            Ui.WithForm(Of Prueba.Form1)(Sub(form)
                         form.txtcodigo.Text = "NUEVO"
                         form.txtlote.Text = "L-77"
                         form.txtdocumentacion.Text = "DOC9"
                         Ui.Click(form.txtrechazado)
                         Ui.Click(form.Button1)
                         ' An empty message list means the save reported no error.
                         Assert.Empty(Ui.Messages)
                         Dim grid = CType(form.DataGridView1.DataSource, DataTable)
                         ' The grid is expected to list ID 2 before ID 1, newest first. The IDs
                         ' are compared as Long values.
                         Assert.Equal({2L, 1L}, grid.Rows.Cast(Of DataRow).Select(Function(r) r("ID")))
                         ' Code, lot, documentation and status are all expected to be cleared
                         ' after the save.
                         Assert.Equal({"", "", "", ""}, {form.txtcodigo.Text, form.txtlote.Text, form.txtdocumentacion.Text, form.txtstatus.Text})
                         Assert.Equal("3", form.txtnumero.Text)
                     End Sub)
            ' The stored record is expected to have the level Normal, given to an unregistered
            ' code, and the status from the Rechazado click.
            Assert.Equal({"2", "NUEVO", "L-77", "DOC9", "Normal", "Rechazado"}, database.Records().Last())
        End Using
    End Sub

    <Fact>
    Public Sub TheLevelOfARegisteredCodeFollowsItsLastRecords()
        Using database As New AqlDatabase()
            ' The ID is counted across all three codes, so every record gets a unique ID.
            Dim id = 0
            ' DOS has five records with two rejections, and Ajustada is expected for it.
            For Each status In {"Aceptado", "Rechazado", "Aceptado", "Rechazado", "Aceptado"}
                id += 1
                database.Add(id, "DOS", "Normal", status)
            Next
            ' DIEZ has ten accepted records in a row, and Reducido is expected for it.
            For i = 1 To 10
                id += 1
                database.Add(id, "DIEZ", "Normal", "Aceptado")
            Next
            ' CINCO has five rejections, all at Ajustada. It is expected to stay Ajustada and to
            ' show the discontinue message.
            For i = 1 To 5
                id += 1
                database.Add(id, "CINCO", "Ajustada", "Rechazado")
            Next
            Ui.WithForm(Of Prueba.Form1)(Sub(form)
                         form.txtcodigo.Text = "DOS"
                         Assert.Equal("Ajustada", form.txtnivel.Text)
                         form.txtcodigo.Text = "DIEZ"
                         Assert.Equal("Reducido", form.txtnivel.Text)
                         form.txtcodigo.Text = "CINCO"
                         Assert.Equal("Ajustada", form.txtnivel.Text)
                         Assert.Equal("Se descontinua la inspeccion bajo Z1.4", form.txtInfoSys.Text)
                     End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub GuardarShowsTheErrorWhenTheNumberHasBeenTaken()
        Using database As New AqlDatabase()
            Ui.WithForm(Of Prueba.Form1)(Sub(form)
                         ' The record is added after the form has opened, so the number the form
                         ' showed on an empty database, 1, is already taken when Guardar runs.
                         database.Add(1, "OTRO", "Normal", "Aceptado")
                         form.txtcodigo.Text = "NUEVO"
                         Ui.Click(form.txtaceptado)
                         Ui.Click(form.Button1)
                         Assert.StartsWith("Error : ", Ui.Messages.Single())
                     End Sub)
            ' A single record in the database shows that the failed save stored nothing.
            Assert.Single(database.Records())
        End Using
    End Sub
End Class
