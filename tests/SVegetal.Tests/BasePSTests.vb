''' <summary>
''' Opens the crops of plot row 0 through Predios' ButtonModulo and checks BasePS's header and its
''' one grid row. Button2 opens that crop in PrediosCultivo with its cultivars and the previous and
''' other crops, and Button3 deletes it. Every expected value comes from that single maize crop, on
''' 2.5 of the plot's 3.25.
''' </summary>
Public Class BasePSTests

    <Fact>
    Public Sub CultivosListaLosDelPredio()
        EnPrograma(Sub()
                       AbrirPredios(0)
                       Pulsar(F.Predios, "ButtonModulo")
                       Assert.True(F.BasePS.Visible And Not F.Predios.Visible)
                       Assert.Equal({"Quispe Mamani Juan", "La Esperanza", "3.25"}, {F.BasePS.TextBoxPro.Text, F.BasePS.TextBoxPre.Text, F.BasePS.TextBoxArea.Text})
                       ' The grid writes the crop as "Zea mays-Maíz" with no space, while
                       ' PrediosCultivo shows "Zea mays- Maíz", so each format is pinned
                       ' separately.
                       Assert.Equal({"1|Zea mays-Maíz|2.5|1|0001|01"}, Filas(F.BasePS.DataGrid1))
                   End Sub)
    End Sub

    <Fact>
    Public Sub EditarLlenaPrediosCultivoConSusCultivares()
        EnPrograma(Sub()
                       AbrirPredios(0)
                       Pulsar(F.Predios, "ButtonModulo")
                       Pulsar(F.BasePS, "Button2")
                       Dim P = F.PrediosCultivo
                       Assert.True(P.Visible And Not F.BasePS.Visible)
                       Assert.Equal({"Registro Cultivo E", "s", "0001", "Zea mays- Maíz", "2.5", "Riego por gravedad", "01"}, {P.Text, P.LabelGrabar.Text, P.TextBoxCodCul.Text, P.TextBoxNomCul.Text, P.TextBoxArea.Text, P.TextBoxObs.Text, P.TextBoxFenCul.Text})
                       ' Each combo's text is passed through Item and trimmed before comparing,
                       ' and ComboBoxCultivarCir2 is expected to stay empty.
                       Assert.Equal({"Morado 002", "Canchan 001", "Kent 001", "", "Mercado Interno I"}, {P.ComboBoxCultivar, P.ComboBoxCultivarAnte, P.ComboBoxCultivarCir1, P.ComboBoxCultivarCir2, P.ComboBoxExplot}.Select(Function(c) Item(c.Text).Trim))
                       Assert.Equal({"0002", "Solanum tuberosum- Papa", "0003", "Mangifera indica- Mango", "2011", "Campaña grande"}, {P.TextBoxCodCulAnt.Text, P.TextBoxCulAnt.Text, P.TextBoxCodCulCir1.Text, P.TextBoxCulCir1.Text, P.TextBoxCAaño.Text, P.TextBoxCAperiodo.Text})
                   End Sub)
    End Sub

    <Fact>
    Public Sub BorrarEliminaElCultivo()
        EnPrograma(Sub()
                       AbrirPredios(0)
                       Pulsar(F.Predios, "ButtonModulo")
                       ' No question is answered before the delete, and the grid is expected to be
                       ' empty right after Button3.
                       Pulsar(F.BasePS, "Button3")
                       Assert.Empty(Filas(F.BasePS.DataGrid1))
                   End Sub)
    End Sub

End Class
