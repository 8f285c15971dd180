Imports System.Linq

Public Class EditarPredioTests

    ' Selects the plot's row in Predios and taps Editar.
    Private Sub Editar(ByVal codigo As String)
        Dim tabla As DataTable = F.Predios.DataGrid1.DataSource
        ' The row is looked up in the bound DataTable by the text of its first column, so the
        ' selection follows the table's row order rather than a fixed position.
        F.Predios.DataGrid1.CurrentRowIndex = tabla.Rows.Cast(Of DataRow).ToList.FindIndex(Function(r) r(0).ToString = codigo)
        Pulsar(F.Predios, "Button2")
    End Sub

    <Fact>
    Public Sub GrabaUnPredioNuevoYLoMuestraAlEditarlo()
        EnPrograma(Sub()
                       AbrirPredios(0)
                       Pulsar(F.Predios, "Button1")
                       Dim E = F.EditarPredio
                       ' A new plot already has its code filled in before anything is typed.
                       Assert.Equal("9000000002", E.TextBoxCodPre.Text)
                       E.TextBoxNombrePredio.Text = "Huerta Sur" : E.TextBoxArea.Text = "1.25" : E.TextBoxLatitud.Text = "-11.5"
                       E.TextBoxLongitud.Text = "-77.2" : E.TextBoxAltitud.Text = "95" : E.TextBoxApaterno.Text = "Rojas"
                       E.TextBoxAmaterno.Text = "Flores" : E.TextBoxNombres.Text = "Ana" : E.TextBoxDireccion.Text = "Jr. Lima 1"
                       E.CheckBoxNombre.Checked = True : E.ComboBoxCondicion.SelectedIndex = 3 : E.ComboBoxCCPP.Text = "Chancay"
                       ' Choosing the department reloads ComboBoxProvincia, here with Huaral and
                       ' Lima, so the province and then the district must be chosen after it.
                       E.ComboBoxDepartamento.SelectedItem = "Lima"
                       Assert.Equal({"Huaral", "Lima"}, E.ComboBoxProvincia.Items.Cast(Of String).ToArray)
                       E.ComboBoxProvincia.SelectedItem = "Huaral"
                       E.ComboBoxDistrito.SelectedItem = "Aucallama"
                       Assert.Equal("Registro Guardado...", Mensajes(Sub() E.MenuItem1.PerformClick()))
                       ' MenuItem2 returns to Predios, where the saved plot can be found by its
                       ' code and reopened.
                       E.MenuItem2.PerformClick()
                       Editar("9000000002")
                       Assert.Equal("Editar Predio.", E.Text)
                       ' On reopening, the saved location shows in TextBoxUdepartamento,
                       ' TextBoxUprovincia and TextBoxUdistrito.
                       Assert.Equal({"Huerta Sur", "1.25", "-11.5", "-77.2", "95", "Rojas", "Flores", "Ana", "Jr. Lima 1", "Chancay", "Lima", "Huaral", "Aucallama"},
                                    {E.TextBoxNombrePredio.Text, E.TextBoxArea.Text, E.TextBoxLatitud.Text, E.TextBoxLongitud.Text, E.TextBoxAltitud.Text,
                                     E.TextBoxApaterno.Text, E.TextBoxAmaterno.Text, E.TextBoxNombres.Text, E.TextBoxDireccion.Text, E.ComboBoxCCPP.Text,
                                     E.TextBoxUdepartamento.Text, E.TextBoxUprovincia.Text, E.TextBoxUdistrito.Text})
                       Assert.True(E.CheckBoxNombre.Checked)
                       Assert.Equal(3, E.ComboBoxCondicion.SelectedIndex)
                       ' An edit that leaves the location alone keeps it.
                       E.TextBoxNombrePredio.Text = "Huerta Norte"
                       Assert.Equal("Registro Guardado...", Mensajes(Sub() E.MenuItem1.PerformClick()))
                       E.MenuItem2.PerformClick()
                       Editar("9000000002")
                       ' After a save that changed only the name, the department, province and
                       ' district combos still show the saved location.
                       Assert.Equal({"Huerta Norte", "Lima", "Huaral", "Aucallama"},
                                    {E.TextBoxNombrePredio.Text, E.ComboBoxDepartamento.Text, E.ComboBoxProvincia.Text, E.ComboBoxDistrito.Text})
                   End Sub)
    End Sub

    <Fact>
    Public Sub EditarOtroPredioNoArrastraApellidosNiUbicacion()
        EnPrograma(Sub()
                       ' Plot 1500000002 gets its own surname and district codes '09', so anything
                       ' carried over from plot 1500000001 would show when it is edited next.
                       Ejecutar("UPDATE PREDIOS_PADRON SET APEL_PROP_PRE='Rojas', CODI_DIST_PRE='09', CODI_DIST_PRO='09' WHERE CODI_PRED_PRE='1500000002'")
                       AbrirPredios(0)
                       Editar("1500000001")
                       Dim E = F.EditarPredio
                       Assert.Equal({"Quispe", "Mamani", "Aucallama", "Lima"}, {E.TextBoxApaterno.Text, E.TextBoxAmaterno.Text, E.TextBoxUdistrito.Text, E.ComboBoxDepartamento.Text})
                       E.MenuItem2.PerformClick()
                       Editar("1500000002")
                       ' Only the surname stored for 1500000002 appears, and the maternal surname
                       ' and every location field are empty, so editing 1500000001 first left
                       ' nothing behind.
                       Assert.Equal({"Rojas", "", "", "", "", "", "", ""},
                                    {E.TextBoxApaterno.Text, E.TextBoxAmaterno.Text, E.TextBoxUdepartamento.Text, E.TextBoxUprovincia.Text, E.TextBoxUdistrito.Text,
                                     E.ComboBoxDepartamento.Text, E.ComboBoxProvincia.Text, E.ComboBoxDistrito.Text})
                   End Sub)
    End Sub

    <Fact>
    Public Sub RehusaUnPredioSinNombreNiArea()
        EnPrograma(Sub()
                       AbrirPredios(0)
                       Pulsar(F.Predios, "Button1")
                       ' Both required-field messages are expected, name before area, each ending
                       ' in vbCrLf.
                       Assert.Equal("* Escriba el Nombre del Predio." & vbCrLf & "* Escriba el Área del Predio." & vbCrLf,
                                    Mensajes(Sub() F.EditarPredio.MenuItem1.PerformClick()))
                       F.EditarPredio.MenuItem2.PerformClick()
                       ' The grid still has 3 rows after leaving, so the refused plot was not
                       ' added.
                       Assert.Equal(3, CType(F.Predios.DataGrid1.DataSource, DataTable).Rows.Count)
                   End Sub)
    End Sub

End Class
