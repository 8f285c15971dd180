''' <summary>
''' Searches for a producer by surname and opens that producer's plot list, checking the header
''' fields, the plots shown and that Productores is hidden.
''' </summary>
Public Class ProductoresTests

    <Fact>
    Public Sub BuscaAlProductorYAbreSusPredios()
        EnPrograma(Sub()
                       F.Login.MenuItem1.PerformClick()
                       Assert.True(F.Productores.Visible)
                       ' Accepting with no producer chosen only gives a warning.
                       Assert.Equal("Seleccione un Productor...", Mensajes(Sub() F.Productores.MenuItem1.PerformClick()))
                       ' The lower-case surname still finds "Quispe Mamani Juan".
                       F.Productores.TextBoxApellido.Text = "quispe"
                       Pulsar(F.Productores, "Button1")
                       F.Productores.MenuItem1.PerformClick()
                       Assert.Equal("1000000001", F.Predios.TextBoxCodPro.Text)
                       Assert.Equal("Quispe Mamani Juan", F.Predios.TextBoxNomPro.Text)
                       Dim predios As DataTable = F.Predios.DataGrid1.DataSource
                       Assert.Equal({"1500000001", "1500000002", "9000000001"}, predios.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray)
                       ' Row 0, column 1 holds the plot's name.
                       Assert.Equal("La Esperanza", F.Predios.DataGrid1(0, 1))
                       Assert.True(F.Predios.Visible And Not F.Productores.Visible)
                   End Sub)
    End Sub

End Class
