''' <summary>
''' Every test starts from AbrirVerificaciones, so it sees the single verification (number 1, dated
''' 2012-02-10) of the plot's first notification. The tests check the list, the Verificacion form
''' that Button2 fills, and the confirmed delete behind Button3. Some tests rewrite
''' OCURRENCIA_VIGFIT_CULTIVO with Ejecutar before or between steps to reach the empty-stage and
''' unknown-verifier cases.
''' </summary>
Public Class BaseNOTVERITests

    ' Predios → Notificaciones of plot 1500000001 → Verificación of its notification.
    Sub AbrirVerificaciones()
        AbrirPredios(1)
        Pulsar(F.Predios, "ButtonModulo")
        Pulsar(F.BaseNOT, "Button4")
    End Sub

    <Fact>
    Public Sub ListaLasVerificacionesDeLaNotificacion()
        EnPrograma(Sub()
                       AbrirVerificaciones()
                       Dim B = F.BaseNOTVERI
                       Assert.True(B.Visible And Not F.BaseNOT.Visible)
                       Assert.Equal({"Quispe Mamani Juan", "La Esperanza"}, {B.TextBoxProductor.Text, B.TextBoxPredio.Text})
                       ' Only the prefix is pinned: the box begins with the notification number
                       ' and a dash, and the rest of its text is left unchecked.
                       Assert.StartsWith("1-", B.TextBoxNotificacion.Text)
                       ' The cell is compared with the Integer 1, not a string, so the value must
                       ' come back as a number.
                       Assert.Equal(1, B.DataGrid1(0, 0))
                       Assert.Equal(New Date(2012, 2, 10), B.DataGrid1(0, 1))
                       Assert.Single(Filas(B.DataGrid1))
                   End Sub)
    End Sub

    <Fact>
    Public Sub EditarLlenaVerificacionConLosNombresDeAmbasBases()
        EnPrograma(Sub()
                       AbrirVerificaciones()
                       Pulsar(F.BaseNOTVERI, "Button2")
                       Dim V = F.Verificacion
                       Assert.True(V.Visible And Not F.BaseNOTVERI.Visible)
                       ' Combo boxes are compared through Item of their text, while text boxes are
                       ' compared directly. The title and LabelGrabar read "Registro Verificación
                       ' E" and "s".
                       Assert.Equal({"Registro Verificación E", "s", "E001", "Carlos Perez", "Zea mays", "Morado 002", "Floración 02", "P001", "Spodoptera frugiperda", "Hoja 01", "Control cultural 01"},
                                    {V.Text, V.LabelGrabar.Text, V.TextBoxCodVeri.Text, V.TextBoxVerificador.Text, V.TextBoxCultAfec.Text, Item(V.ComboBoxVariedad.Text), Item(V.ComboBoxFen.Text), V.TextBoxCodPla.Text, V.TextBoxPlaga.Text, Item(V.ComboBoxOrgano.Text), Item(V.ComboBoxMedida.Text)})
                       Assert.Equal({"2.5", "0.5", "Moderada", "0.5", "Papa", "Viento"}, {V.TextBoxAreaT.Text, V.TextBoxAfecA.Text, V.TextBoxInf.Text, V.TextBoxVSAA.Text, V.TextBoxCDcultCir.Text, V.TextBoxMedioPlaga.Text})
                       ' Indices 1, 0 and 0 pin which fixed entry each of these combos selects for
                       ' the stored values, so reordering their items would break this check.
                       Assert.Equal({1, 0, 0}, {V.ComboBoxTecnologia.SelectedIndex, V.ComboBoxVSTipo.SelectedIndex, V.ComboBoxDCMF.SelectedIndex})
                       Assert.True(V.RadioButtonVSAS.Checked And Not V.RadioButtonVSAN.Checked)
                       Assert.Equal({New Date(2012, 2, 10), New Date(2011, 11, 15), New Date(2012, 2, 20)}, {V.DateTimePickerVeri.Value, V.DateTimePickerSiem.Value, V.DateTimePickerMF.Value})
                   End Sub)
    End Sub

    <Fact>
    Public Sub EditarSinEtapaNoEligeNingunaYSinVerificadorAvisaYNoSale()
        EnPrograma(Sub()
                       ' Blanking CODI_NIVE_UNO on every row leaves no stored stage, and
                       ' ComboBoxFen must then show no selection (-1) rather than the first stage.
                       Ejecutar("UPDATE OCURRENCIA_VIGFIT_CULTIVO SET CODI_NIVE_UNO=''")
                       AbrirVerificaciones()
                       Pulsar(F.BaseNOTVERI, "Button2")
                       Assert.Equal(-1, F.Verificacion.ComboBoxFen.SelectedIndex)
                       ' MenuItem2 brings the test back to BaseNOTVERI so that Button2 can be
                       ' pressed a second time.
                       F.Verificacion.MenuItem2.PerformClick()
                       ' With the verifier code set to E009, opening the edit must give a message
                       ' and keep BaseNOTVERI on screen instead of Verificacion.
                       Ejecutar("UPDATE OCURRENCIA_VIGFIT_CULTIVO SET CODI_EMPL_PER='E009'")
                       Assert.NotEmpty(Mensajes(Sub() Pulsar(F.BaseNOTVERI, "Button2")))
                       Assert.True(F.BaseNOTVERI.Visible And Not F.Verificacion.Visible)
                   End Sub)
    End Sub

    <Fact>
    Public Sub BorrarPreguntaYSoloEliminaConSi()
        EnPrograma(Sub()
                       AbrirVerificaciones()
                       ' Mensajes is given the answer to the confirmation: No must leave the one
                       ' row in place, and only the Yes on the next press removes it.
                       Assert.Equal("El Registro se eliminará permanentemente,desea continuar?", Mensajes(Sub() Pulsar(F.BaseNOTVERI, "Button3"), DialogResult.No))
                       Assert.Single(Filas(F.BaseNOTVERI.DataGrid1))
                       Mensajes(Sub() Pulsar(F.BaseNOTVERI, "Button3"), DialogResult.Yes)
                       Assert.Empty(Filas(F.BaseNOTVERI.DataGrid1))
                   End Sub)
    End Sub

End Class
