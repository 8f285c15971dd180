''' <summary>
''' Each test opens plot row 1 in Predios and presses ButtonModulo to reach BaseNOT, the plot's list
''' of notifications. From there it checks the header and grid, editing through Button2 or deleting
''' through Button3. The expected values assume one notification for this plot, numbered "1" and
''' dated 2012-02-05, so changing the seeded rows changes every assertion here.
''' </summary>
Public Class BaseNOTTests

    <Fact>
    Public Sub NotificacionesListaLasDelPredio()
        EnPrograma(Sub()
                       AbrirPredios(1)
                       Pulsar(F.Predios, "ButtonModulo")
                       Assert.True(F.BaseNOT.Visible And Not F.Predios.Visible)
                       Assert.Equal({"Quispe Mamani Juan", "La Esperanza", "3.25"}, {F.BaseNOT.TextBoxPro.Text, F.BaseNOT.TextBoxPre.Text, F.BaseNOT.TextBoxArea_predio.Text})
                       ' The number cell is compared with the string "1", while the BaseNOTVERI
                       ' grid holds its number as the Integer 1, so the two grids are not checked
                       ' the same way.
                       Assert.Equal("1", F.BaseNOT.DataGrid1(0, 0))
                       Assert.Equal(New Date(2012, 2, 5), F.BaseNOT.DataGrid1(0, 1))
                       Assert.Single(Filas(F.BaseNOT.DataGrid1))
                   End Sub)
    End Sub

    <Fact>
    Public Sub EditarLlenaNotificacion()
        EnPrograma(Sub()
                       AbrirPredios(1)
                       Pulsar(F.Predios, "ButtonModulo")
                       Pulsar(F.BaseNOT, "Button2")
                       Dim N = F.Notificacion
                       Assert.True(N.Visible And Not F.BaseNOT.Visible)
                       Assert.Equal({"Registro de Notificaciones E", "s", "La Esperanza", "Oral 01", "Productor 01", "Juan Quispe 01", "Juan Quispe", "Presencia de gusano cogollero", "Mercado Interno I"},
                                    {N.Text, N.LabelGrabar.Text, N.TextBoxPre.Text, Item(N.ComboBoxMedios.Text), Item(N.ComboBoxFuente.Text), Item(N.ComboBoxNombreFuente.Text), N.TextBoxNotificador.Text, N.TextBoxDescrip.Text, Item(N.ComboBoxExpl.Text)})
                       Assert.True(N.RadioButtonCampo.Checked And Not N.RadioButtonAlmacen.Checked)
                       Assert.Equal({New Date(2012, 2, 1), New Date(2012, 2, 5)}, {N.DateTimePickerInicio.Value, N.DateTimePickerNot.Value})
                   End Sub)
    End Sub

    <Fact>
    Public Sub SinNotificacionesEditarAvisaYNoSale()
        EnPrograma(Sub()
                       ' With this selection the notification grid starts empty, so Button2 has no
                       ' row to edit.
                       AbrirPredios(1, 2)
                       Pulsar(F.Predios, "ButtonModulo")
                       Assert.Empty(Filas(F.BaseNOT.DataGrid1))
                       ' Editing with an empty grid must produce some message text and must not
                       ' open Notificacion.
                       Assert.NotEmpty(Mensajes(Sub() Pulsar(F.BaseNOT, "Button2")))
                       Assert.True(F.BaseNOT.Visible And Not F.Notificacion.Visible)
                   End Sub)
    End Sub

    <Fact>
    Public Sub BorrarEliminaLaNotificacion()
        EnPrograma(Sub()
                       AbrirPredios(1)
                       Pulsar(F.Predios, "ButtonModulo")
                       ' Button3 here deletes without a confirmation step: the only text expected
                       ' is the success message, and the grid is empty right after.
                       Assert.Equal("Registro Eliminado...", Mensajes(Sub() Pulsar(F.BaseNOT, "Button3")))
                       Assert.Empty(Filas(F.BaseNOT.DataGrid1))
                   End Sub)
    End Sub

End Class
