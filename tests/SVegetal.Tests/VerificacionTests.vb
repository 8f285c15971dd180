
''' <summary>
''' Tests the verification records under a notification. HastaVerificaciones opens BaseNOTVERI for
''' notification 1 of plot 1500000001. One test stores a verification, choosing the affected crop
''' through BuscaCultivos, and reopens it to check every field. It then saves a new pest code over
''' the same row. The other test checks the errors for an empty form. Verifier, pest and crop names
''' are not typed in; they appear when the record is reopened, read from the codes.
''' </summary>
Public Class VerificacionTests

    ' Plot 1500000001 in Predios, its notification 1 in BaseNOT, then Verificación.
    Private Sub HastaVerificaciones()
        ' Module 1 makes ButtonModulo open BaseNOT, the notifications, instead of BasePS.
        AbrirPredios(1)
        Pulsar(F.Predios, "ButtonModulo")
        F.BaseNOT.DataGrid1.CurrentRowIndex = 0
        ' Button4 of BaseNOT opens the verifications of the selected notification.
        Pulsar(F.BaseNOT, "Button4")
    End Sub

    <Fact>
    Public Sub GuardaListaYEditaUnaVerificacion()
        EnPrograma(Sub()
                       HastaVerificaciones()
                       ' The notification starts with one stored verification.
                       Assert.Equal(1, CType(F.BaseNOTVERI.DataGrid1.DataSource, DataTable).Rows.Count)
                       Pulsar(F.BaseNOTVERI, "Button1")
                       Dim v = F.Verificacion
                       ' Button1 opens the crop picker with no year or period, and Verificacion is
                       ' hidden until a crop is chosen.
                       Pulsar(v, "Button1")
                       Assert.True(F.BuscaCultivos.Visible)
                       Assert.False(v.Visible)
                       F.BuscaCultivos.TextBoxNom.Text = "Zea"
                       F.BuscaCultivos.DataGrid1.CurrentRowIndex = 0
                       F.BuscaCultivos.MenuItem1.PerformClick()
                       Assert.True(v.Visible)
                       ' The first match for "Zea" has code 0001.
                       Assert.Equal("0001", v.TextBoxCodCultAf.Text)
                       v.TextBoxCodVeri.Text = "E002"
                       v.TextBoxCodPla.Text = "P003"
                       v.ComboBoxVariedad.SelectedIndex = 1
                       v.ComboBoxFen.SelectedIndex = 2
                       v.ComboBoxOrgano.SelectedIndex = 2
                       v.ComboBoxMedida.SelectedIndex = 3
                       v.ComboBoxTecnologia.SelectedIndex = 2
                       v.ComboBoxVSTipo.SelectedIndex = 1
                       v.ComboBoxDCMF.SelectedIndex = 1
                       v.RadioButtonVSAS.Checked = True
                       v.DateTimePickerSiem.Value = #1/15/2012#
                       v.TextBoxMedioPlaga.Text = "Agua"
                       ' The first click stores the record, and the second only reports that it is
                       ' already saved.
                       Assert.Equal("Registro Guardado...|El registro ya fue guardado...", Mensajes(Sub()
                                                                                                      v.MenuItem1.PerformClick()
                                                                                                      v.MenuItem1.PerformClick()
                                                                                                  End Sub))
                       v.MenuItem2.PerformClick()
                       Assert.True(F.BaseNOTVERI.Visible)
                       Dim lista = CType(F.BaseNOTVERI.DataGrid1.DataSource, DataTable)
                       Assert.Equal(2, lista.Rows.Count)
                       ' The new verification is numbered 2 and placed after the stored one.
                       Assert.Equal("2", lista.Rows(1).Item(0).ToString)

                       F.BaseNOTVERI.DataGrid1.CurrentRowIndex = 1
                       Pulsar(F.BaseNOTVERI, "Button2")
                       Assert.Equal("Registro Verificación E", v.Text)
                       ' The names come from codes E002, P003 and 0001, not from typed text.
                       Assert.Equal("Ana Torres", v.TextBoxVerificador.Text)
                       Assert.Equal("Phytophthora infestans", v.TextBoxPlaga.Text)
                       Assert.Equal("Zea mays", v.TextBoxCultAfec.Text)
                       ' Variedad index 1 ends in "002", and Fen index 2 ends in "03".
                       Assert.EndsWith("002", v.ComboBoxVariedad.Text)
                       Assert.EndsWith("03", v.ComboBoxFen.Text)
                       Assert.Equal({2, 3, 2, 1, 1}, {v.ComboBoxOrgano.SelectedIndex, v.ComboBoxMedida.SelectedIndex, v.ComboBoxTecnologia.SelectedIndex, v.ComboBoxVSTipo.SelectedIndex, v.ComboBoxDCMF.SelectedIndex})
                       Assert.True(v.RadioButtonVSAS.Checked)
                       ' Only the date part is compared with the sowing date that was set.
                       Assert.Equal(#1/15/2012#, v.DateTimePickerSiem.Value.Date)
                       Assert.Equal("Agua", v.TextBoxMedioPlaga.Text)

                       ' Editar saves over the same row.
                       v.TextBoxCodPla.Text = "P001"
                       Assert.Equal("Registro Guardado...", Mensajes(Sub() v.MenuItem1.PerformClick()))
                       v.MenuItem2.PerformClick()
                       ' Saving the edit keeps two rows.
                       Assert.Equal(2, CType(F.BaseNOTVERI.DataGrid1.DataSource, DataTable).Rows.Count)
                       F.BaseNOTVERI.DataGrid1.CurrentRowIndex = 1
                       Pulsar(F.BaseNOTVERI, "Button2")
                       ' Pest code P001 now resolves to Spodoptera frugiperda, showing the change
                       ' was stored.
                       Assert.Equal("Spodoptera frugiperda", v.TextBoxPlaga.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub RechazaUnaVerificacionSinVerificadorCultivoNiPlaga()
        EnPrograma(Sub()
                       HastaVerificaciones()
                       Pulsar(F.BaseNOTVERI, "Button1")
                       ' All three missing fields are listed in one message in this order, each
                       ' line ended by vbCrLf.
                       Assert.Equal("* Escriba el Código del Verificador." & vbCrLf & "* Seleccione un Cultivo." & vbCrLf & "* Escriba el Código de la Plaga." & vbCrLf,
                                    Mensajes(Sub() F.Verificacion.MenuItem1.PerformClick()))
                       ' LabelGrabar stays "s" after the rejected save.
                       Assert.Equal("s", F.Verificacion.LabelGrabar.Text)
                   End Sub)
    End Sub

End Class
