''' <summary>
''' AbrirInspecciones goes from Predios row 0 through BasePS's ButtonInspeccion to BasePSI, whose
''' grid lists two inspections of the maize crop. Tests then press Button2 to fill PSInsp, Button3
''' to delete, or ButtonPlaga to list that inspection's pests in BasePSIP. Setting
''' DataGrid1.CurrentRowIndex before pressing a button chooses which inspection the action applies
''' to.
''' </summary>
Public Class BasePSITests

    ' Predios → Cultivos → Inspecciones of the plot's maize.
    Sub AbrirInspecciones()
        AbrirPredios(0)
        Pulsar(F.Predios, "ButtonModulo")
        Pulsar(F.BasePS, "ButtonInspeccion")
    End Sub

    <Fact>
    Public Sub ListaLasInspeccionesDelCultivo()
        EnPrograma(Sub()
                       AbrirInspecciones()
                       Assert.True(F.BasePSI.Visible And Not F.BasePS.Visible)
                       Assert.Equal({"Quispe Mamani Juan", "La Esperanza", "Zea mays-Maíz"}, {F.BasePSI.TextBoxPro.Text, F.BasePSI.TextBoxPre.Text, F.BasePSI.TextBoxCul.Text})
                       ' Each row comes back from Filas with its cells joined by "|", so index 0
                       ' after the split is the inspection number and index 2 is the inspector's
                       ' name.
                       Assert.Equal({"1", "2"}, Filas(F.BasePSI.DataGrid1).Select(Function(r) r.Split("|"c)(0)))
                       Assert.Equal({"Carlos Perez", "Ana Torres"}, Filas(F.BasePSI.DataGrid1).Select(Function(r) r.Split("|"c)(2)))
                   End Sub)
    End Sub

    <Fact>
    Public Sub EditarLlenaPSInsp()
        EnPrograma(Sub()
                       AbrirInspecciones()
                       Pulsar(F.BasePSI, "Button2")
                       Dim P = F.PSInsp
                       Assert.True(P.Visible And Not F.BasePSI.Visible)
                       Assert.Equal({"Registro Inspección E", "s", "La Esperanza", "E001", "Carlos Perez", "Floración 02", "Templado", "Media", "Húmedo", "Soleado", "Sin novedad"},
                                    {P.Text, P.LabelGrabar.Text, P.TextBoxPredio.Text, P.TextBoxCodRes.Text, P.TextBoxNomRes.Text, Item(P.ComboBoxFenologia.Text), P.ComboBoxTemp.Text, P.ComboBoxHumedad.Text, P.ComboBoxSuelo.Text, P.TextBoxClima.Text, P.TextBoxObs.Text})
                       ' The picker keeps the time of day too, so the expected value carries
                       ' 09:00.
                       Assert.Equal(New Date(2012, 3, 10, 9, 0, 0), P.DateTimePicker2.Value)
                       ' A stage stored empty selects none, not the first.
                       Ejecutar("UPDATE PREDIO_PILOTO_SUPERVISION SET CODI_NIVE_UNO='' WHERE CODI_SECU_SEC=2")
                       ' Row index 1 is inspection 2, the one whose stage was just blanked, so
                       ' reopening it shows Ana Torres with ComboBoxFenologia at -1.
                       F.BasePSI.DataGrid1.CurrentRowIndex = 1
                       Pulsar(F.BasePSI, "Button2")
                       Assert.Equal({"Ana Torres", "-1"}, {P.TextBoxNomRes.Text, CStr(P.ComboBoxFenologia.SelectedIndex)})
                   End Sub)
    End Sub

    <Fact>
    Public Sub BorrarEliminaLaInspeccionDelPda()
        EnPrograma(Sub()
                       AbrirInspecciones()
                       F.BasePSI.DataGrid1.CurrentRowIndex = 1
                       ' Deleting the row at index 1 leaves only inspection 1 listed.
                       Assert.Equal("Registro Eliminado...", Mensajes(Sub() Pulsar(F.BasePSI, "Button3")))
                       Assert.Equal({"1"}, Filas(F.BasePSI.DataGrid1).Select(Function(r) r.Split("|"c)(0)))
                   End Sub)
    End Sub

    <Fact>
    Public Sub PlagaListaLasDeLaInspeccion()
        EnPrograma(Sub()
                       AbrirInspecciones()
                       Pulsar(F.BasePSI, "ButtonPlaga")
                       Assert.True(F.BasePSIP.Visible And Not F.BasePSI.Visible)
                       Assert.Equal({"1|Spodoptera frugiperda", "2|Heliothis zea"}, Filas(F.BasePSIP.DataGrid1))
                       ' MenuItem2 returns to BasePSI so the pests of the second inspection can be
                       ' listed, where Dalbulus maidis is again numbered 1.
                       F.BasePSIP.MenuItem2.PerformClick()
                       F.BasePSI.DataGrid1.CurrentRowIndex = 1
                       Pulsar(F.BasePSI, "ButtonPlaga")
                       Assert.Equal({"1|Dalbulus maidis"}, Filas(F.BasePSIP.DataGrid1))
                   End Sub)
    End Sub

End Class
