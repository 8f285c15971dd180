''' <summary>
''' Tests the crop search form: how typed text, Button1 and ComboBox1 filter its grid, and how
''' MenuItem1 or a row selection copies the chosen crop into another form. Where the crop goes
''' depends on the search's title: "Cultivo Principal" and "Cultivo Anterior" fill PrediosCultivo,
''' and "Cultivo..." fills Verificacion. Nombres reduces the grid to its scientific names for the
''' assertions.
''' </summary>
Public Class BuscaCultivosTests

    Function Nombres() As String()
        ' Takes the second "|"-separated cell of each row, the column these tests compare with
        ' scientific names.
        Return Filas(F.BuscaCultivos.DataGrid1).Select(Function(r) r.Split("|"c)(1)).ToArray
    End Function

    <Fact>
    Public Sub BuscaPorNombreCientificoYComun()
        EnPrograma(Sub()
                       F.BuscaCultivos.Text = "Cultivo Principal"
                       F.BuscaCultivos.Show()
                       Assert.Equal({"Zea mays", "Solanum tuberosum", "Mangifera indica"}, Nombres())
                       F.BuscaCultivos.TextBoxNom.Text = "mays"
                       ' Typing alone empties the grid, and matching rows appear only after
                       ' Button1 is pressed.
                       Assert.Empty(Nombres())
                       Pulsar(F.BuscaCultivos, "Button1")
                       Assert.Equal({"Zea mays"}, Nombres())
                       F.BuscaCultivos.TextBoxNom.Text = "pa"
                       Assert.Empty(Nombres())
                       ' Changing ComboBox1 runs the search itself. Index 1 matches the text
                       ' against common names, so "pa" finds the potato although "Solanum
                       ' tuberosum" does not contain it.
                       F.BuscaCultivos.ComboBox1.SelectedIndex = 1
                       Assert.Equal({"Solanum tuberosum"}, Nombres())
                       F.BuscaCultivos.TextBoxNom.Text = "ango"
                       Assert.Empty(Nombres())
                       ' ComboBox1 is still at index 1, so "ango" is matched against the common
                       ' name and finds the mango.
                       Pulsar(F.BuscaCultivos, "Button1")
                       Assert.Equal({"Mangifera indica"}, Nombres())
                   End Sub)
    End Sub

    <Fact>
    Public Sub CopiaElCultivoAlFormularioQueNombraSuTitulo()
        EnPrograma(Sub()
                       Dim B = F.BuscaCultivos
                       B.Text = "Cultivo Principal"
                       B.Show()
                       B.TextBoxNom.Text = "sol"
                       Pulsar(B, "Button1")
                       B.MenuItem1.PerformClick()
                       Dim P = F.PrediosCultivo
                       Assert.Equal({"Solanum tuberosum- Papa", "0002", "02"}, {P.TextBoxNomCul.Text, P.TextBoxCodCul.Text, P.TextBoxFenCul.Text})
                       ' The copied crop's cultivars keep two spaces between name and code, unlike
                       ' the single space seen in other combos.
                       Assert.Equal({"Canchan  001", "Yungay  002"}, P.ComboBoxCultivar.Items.Cast(Of String))
                       Assert.True(P.Visible And Not B.Visible)
                       ' The previous crop needs its year and period.
                       B.Text = "Cultivo Anterior"
                       ' adicionales(True) makes the year and period required, so MenuItem1 first
                       ' answers with both messages, each ending in vbNewLine.
                       B.adicionales(True)
                       B.Show()
                       Assert.Equal("Seleccione un Año..." & vbNewLine & "Escriba un Periodo..." & vbNewLine, Mensajes(Sub() B.MenuItem1.PerformClick()))
                       ' Index 20 of ComboBoxAño is expected to be 2010, as the copied
                       ' TextBoxCAaño shows.
                       B.ComboBoxAño.SelectedIndex = 20
                       B.TextBoxPeriodo.Text = "Verano"
                       B.MenuItem1.PerformClick()
                       Assert.Equal({"0002", "2010", "Verano"}, {P.TextBoxCodCulAnt.Text, P.TextBoxCAaño.Text, P.TextBoxCAperiodo.Text})
                       ' Tapping a row copies it at once; "Cultivo..." copies into Verificacion with the stages.
                       B.Text = "Cultivo..."
                       B.Show()
                       ' Clearing the name brings all three crops back, so that index 2 is the
                       ' mango row when it is selected.
                       B.TextBoxNom.Text = ""
                       B.DataGrid1.CurrentRowIndex = 2
                       Dim V = F.Verificacion
                       Assert.Equal({"Mangifera indica- Mango", "0003"}, {V.TextBoxCultAfec.Text, V.TextBoxCodCultAf.Text})
                       Assert.Equal({"Kent 001"}, V.ComboBoxVariedad.Items.Cast(Of Object).Select(AddressOf Item))
                       Assert.Equal({"Floración 01", "Fructificación 02"}, V.ComboBoxFen.Items.Cast(Of Object).Select(AddressOf Item))
                       Assert.True(V.Visible And Not B.Visible)
                   End Sub)
    End Sub

    <Fact>
    Public Sub EscribirSoloListaYCopiaLoQueSeElige()
        EnPrograma(Sub()
                       AbrirPredios(0)
                       Pulsar(F.Predios, "ButtonModulo")
                       Pulsar(F.BasePS, "Button1")
                       Dim B = F.BuscaCultivos, P = F.PrediosCultivo
                       ' PrediosCultivo's Button1 opens the search, and typing "m" lists only the
                       ' mango without yet filling the crop code.
                       Pulsar(P, "Button1")
                       B.TextBoxNom.Text = "m"
                       Assert.Equal({"Mangifera indica"}, Nombres())
                       Assert.True(B.Visible And P.TextBoxCodCul.Text = "")
                       B.MenuItem1.PerformClick()
                       Assert.Equal("0003", P.TextBoxCodCul.Text)
                       Pulsar(P, "Button1")
                       B.TextBoxNom.Text = "s"
                       Assert.True(B.Visible And P.TextBoxCodCul.Text = "0003")
                       ' With the search still open, PrediosCultivo's Button2 yields empty message
                       ' text, and the search and the copied code 0003 stay as they were.
                       Assert.Equal("", Mensajes(Sub() Pulsar(P, "Button2")))
                       Assert.True(B.Visible And P.TextBoxCodCul.Text = "0003")
                   End Sub)
    End Sub

End Class
