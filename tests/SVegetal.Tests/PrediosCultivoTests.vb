
''' <summary>
''' Tests the crop record of a plot, PrediosCultivo. AbrirCultivos reaches BasePS, and Elegir fills
''' each crop field through the BuscaCultivos picker, which hides PrediosCultivo while it is open.
''' One test stores a crop with main, previous and two rotation crops and checks the list and every
''' field when the record is opened again. It then saves a changed area over the same row. The other
''' test checks the errors when nothing is filled in.
''' </summary>
Public Class PrediosCultivoTests

    ' Opens BasePS for plot 1500000001 of producer 1000000001.
    Private Sub AbrirCultivos()
        AbrirPredios(0)
        Pulsar(F.Predios, "ButtonModulo")
        Assert.True(F.BasePS.Visible)
    End Sub

    ' Opens BuscaCultivos with one of PrediosCultivo's buttons and picks the crop found by name
    ' (with a year and period when it asks for them).
    Private Sub Elegir(ByVal boton As String, ByVal nombre As String, Optional ByVal periodo As String = "")
        Pulsar(F.PrediosCultivo, boton)
        Assert.True(F.BuscaCultivos.Visible)
        Assert.False(F.PrediosCultivo.Visible)
        ' Only the picker for the previous crop shows a year and period, so the period box must be
        ' visible exactly when a period is passed in.
        Assert.Equal(periodo <> "", F.BuscaCultivos.TextBoxPeriodo.Visible)
        If periodo <> "" Then
            ' Year index 20 is read back as "2010" when the record is edited.
            F.BuscaCultivos.ComboBoxAño.SelectedIndex = 20
            F.BuscaCultivos.TextBoxPeriodo.Text = periodo
        End If
        F.BuscaCultivos.TextBoxNom.Text = nombre
        ' The first match is chosen, and MenuItem1 accepts it and brings PrediosCultivo back.
        F.BuscaCultivos.DataGrid1.CurrentRowIndex = 0
        F.BuscaCultivos.MenuItem1.PerformClick()
        Assert.True(F.PrediosCultivo.Visible)
    End Sub

    <Fact>
    Public Sub GrabaListaYEditaUnCultivo()
        EnPrograma(Sub()
                       AbrirCultivos()
                       Pulsar(F.BasePS, "Button1")
                       Elegir("Button1", "Zea")
                       ' The picker is hidden by now, but its title still shows which field
                       ' Button1 fills.
                       Assert.Equal("Cultivo Principal", F.BuscaCultivos.Text)
                       F.PrediosCultivo.ComboBoxCultivar.SelectedIndex = 1
                       F.PrediosCultivo.TextBoxArea.Text = "1.5"
                       F.PrediosCultivo.ComboBoxNivel.SelectedIndex = 1
                       F.PrediosCultivo.ComboBoxExplot.SelectedIndex = 2
                       Elegir("Button2", "Sol", "Verano")
                       F.PrediosCultivo.ComboBoxCultivarAnte.SelectedIndex = 1
                       ' "Man" finds Mangifera indica, code 0003, and "Sol" for Button4 finds
                       ' Solanum tuberosum, code 0002.
                       Elegir("Button3", "Man")
                       Elegir("Button4", "Sol")
                       Assert.Equal("Registro Guardado...|El registro ya fue guardado...", Mensajes(Sub()
                                                                                                        F.PrediosCultivo.MenuItem1.PerformClick()
                                                                                                        F.PrediosCultivo.MenuItem1.PerformClick()
                                                                                                    End Sub))
                       F.PrediosCultivo.MenuItem2.PerformClick()
                       Assert.True(F.BasePS.Visible)
                       Dim lista As DataTable = F.BasePS.DataGrid1.DataSource
                       Assert.Equal(2, lista.Rows.Count)
                       ' The plot already had crop 1, so the new row is number 2. The grid writes
                       ' the crop as "Zea mays-Maíz" with no space, while TextBoxNomCul later
                       ' shows "Zea mays- Maíz".
                       Assert.Equal({"2", "Zea mays-Maíz", "1.5"}, {lista.Rows(1)(0).ToString, lista.Rows(1)(1).ToString, lista.Rows(1)(2).ToString})

                       F.BasePS.DataGrid1.CurrentRowIndex = 1
                       Pulsar(F.BasePS, "Button2")
                       Assert.Equal("Registro Cultivo E", F.PrediosCultivo.Text)
                       ' Combo items are padded with runs of spaces, so only the first word and
                       ' the ending are compared. Cultivar index 1 is "Morado … 002".
                       Assert.Equal("Morado", F.PrediosCultivo.ComboBoxCultivar.Text.Split(" "c)(0))
                       Assert.True(F.PrediosCultivo.ComboBoxCultivar.Text.EndsWith(" 002"))
                       ' Nivel index 1 reads "M Medio", and the previous crop keeps the year 2010
                       ' and the period "Verano" chosen in the picker.
                       Assert.Equal({"M Medio", "Zea mays- Maíz", "0002", "Solanum tuberosum- Papa", "2010", "Verano", "0003", "Mangifera indica- Mango", "0002"},
                                    {F.PrediosCultivo.ComboBoxNivel.Text, F.PrediosCultivo.TextBoxNomCul.Text, F.PrediosCultivo.TextBoxCodCulAnt.Text, F.PrediosCultivo.TextBoxCulAnt.Text,
                                     F.PrediosCultivo.TextBoxCAaño.Text, F.PrediosCultivo.TextBoxCAperiodo.Text, F.PrediosCultivo.TextBoxCodCulCir1.Text, F.PrediosCultivo.TextBoxCulCir1.Text, F.PrediosCultivo.TextBoxCodCulCir2.Text})
                       Assert.True(F.PrediosCultivo.ComboBoxCultivarAnte.Text.EndsWith(" 002"))
                       ' Explot index 2 is an item ending in " E".
                       Assert.True(F.PrediosCultivo.ComboBoxExplot.Text.EndsWith(" E"))
                       F.PrediosCultivo.TextBoxArea.Text = "2"
                       Assert.Equal("Registro Guardado...", Mensajes(Sub() F.PrediosCultivo.MenuItem1.PerformClick()))
                       F.PrediosCultivo.MenuItem2.PerformClick()
                       lista = F.BasePS.DataGrid1.DataSource
                       ' Changing the area to 2 updates column 2 of row 2 and leaves the count at
                       ' two.
                       Assert.Equal(2, lista.Rows.Count)
                       Assert.Equal("2", lista.Rows(1)(2).ToString)
                   End Sub)
    End Sub

    <Fact>
    Public Sub RechazaUnRegistroSinCultivoNiArea()
        EnPrograma(Sub()
                       AbrirCultivos()
                       Pulsar(F.BasePS, "Button1")
                       ' Both missing fields are reported in one message, in this order, each line
                       ' ended by vbNewLine.
                       Assert.Equal("* Seleccione un Cultivo Principal." & vbNewLine & "* Escriba el Área." & vbNewLine,
                                    Mensajes(Sub() F.PrediosCultivo.MenuItem1.PerformClick()))
                       ' The rejected save leaves LabelGrabar at "s".
                       Assert.Equal("s", F.PrediosCultivo.LabelGrabar.Text)
                   End Sub)
    End Sub

End Class
