Imports System.Linq

''' <summary>
''' Walks the inspection screens as a user would. Each test starts a fresh program through
''' EnPrograma and goes from Login to Productores, Predios and BasePS, and then to BasePSI. From
''' there it fills in or edits PSInsp. It then checks the message boxes and the rows in the BasePSI
''' list. IrInspecciones depends on the forms that AbrirPredios has just opened, so it has to be the
''' first call inside each EnPrograma body.
''' </summary>
Public Class PSInspTests

    ' Reaches BasePSI for plot 1500000001 and its crop.
    Private Sub IrInspecciones()
        ' Module 0 makes ButtonModulo in Predios open BasePS, the crop list, rather than the
        ' notification screens.
        AbrirPredios(0)
        Pulsar(F.Predios, "ButtonModulo")
        ' Row 0 is the crop already stored for the plot, and the inspection button works on the
        ' selected crop row.
        F.BasePS.DataGrid1.CurrentRowIndex = 0
        Pulsar(F.BasePS, "ButtonInspeccion")
    End Sub

    <Fact>
    Public Sub GrabaListaYEditaUnaInspeccion()
        EnPrograma(Sub()
                       IrInspecciones()
                       Pulsar(F.BasePSI, "Button1")
                       Dim p = F.PSInsp
                       p.DateTimePicker2.Value = #5/20/2012 8:15:00 AM#
                       p.TextBoxCodRes.Text = "E003"
                       p.TextBoxNomRes.Text = "Luis Rios"
                       p.ComboBoxFenologia.SelectedIndex = 2
                       p.ComboBoxTemp.SelectedIndex = 0
                       p.ComboBoxHumedad.SelectedIndex = 2
                       p.ComboBoxSuelo.SelectedIndex = 1
                       p.TextBoxClima.Text = "Lluvioso"
                       p.TextBoxObs.Text = "Mazorca dañada"
                       ' Grabar is clicked twice. The first click stores the record, and the
                       ' second only reports that it is already saved, so a repeat click adds no
                       ' row. Mensajes joins the two texts with "|".
                       Assert.Equal("Registro Guardado...|El registro ya fue guardado...", Mensajes(Sub()
                                                                                                   p.MenuItem1.PerformClick()
                                                                                                   p.MenuItem1.PerformClick()
                                                                                               End Sub))
                       p.MenuItem2.PerformClick()
                       Assert.True(F.BasePSI.Visible)
                       Dim lista As DataTable = F.BasePSI.DataGrid1.DataSource
                       ' The crop already had inspections 1 and 2, so the new one is numbered 3
                       ' and sits last, at index 2.
                       Assert.Equal({"1", "2", "3"}, lista.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray)
                       Assert.Equal(#5/20/2012 8:15:00 AM#, lista.Rows(2)("Fecha"))
                       Assert.Equal("Luis Rios", lista.Rows(2)("Ejecutor"))

                       ' Editar shows it back; a change is saved on the same row.
                       F.BasePSI.DataGrid1.CurrentRowIndex = 2
                       Pulsar(F.BasePSI, "Button2")
                       ' In edit mode the title ends in "E".
                       Assert.Equal("Registro Inspección E", p.Text)
                       ' Fenologia index 2 comes back as text beginning "Cosecha", so only its
                       ' first 7 characters are compared. Temp index 0 reads "Frío", Humedad index
                       ' 2 reads "Alta" and Suelo index 1 reads "Húmedo"; Suelo is listed after
                       ' Clima here.
                       Assert.Equal({"E003", "Luis Rios", "Cosecha", "Frío", "Alta", "Lluvioso", "Húmedo", "Mazorca dañada"},
                                    {p.TextBoxCodRes.Text, p.TextBoxNomRes.Text, p.ComboBoxFenologia.Text.Substring(0, 7), p.ComboBoxTemp.Text, p.ComboBoxHumedad.Text, p.TextBoxClima.Text, p.ComboBoxSuelo.Text, p.TextBoxObs.Text})
                       p.TextBoxClima.Text = "Nublado"
                       ' When editing, a single click gives only the saved message.
                       Assert.Equal("Registro Guardado...", Mensajes(Sub() p.MenuItem1.PerformClick()))
                       p.MenuItem2.PerformClick()
                       F.BasePSI.DataGrid1.CurrentRowIndex = 2
                       Pulsar(F.BasePSI, "Button2")
                       Assert.Equal("Nublado", p.TextBoxClima.Text)
                       ' The count stays at three because the edit rewrote inspection 3 rather
                       ' than adding a fourth.
                       Assert.Equal(3, CType(F.BasePSI.DataGrid1.DataSource, DataTable).Rows.Count)
                   End Sub)
    End Sub

    <Fact>
    Public Sub RechazaUnaInspeccionSinResponsableNiFenologia()
        EnPrograma(Sub()
                       IrInspecciones()
                       Pulsar(F.BasePSI, "Button1")
                       ' With nothing filled in, both missing fields appear in one message, each
                       ' line ended by vbNewLine.
                       Assert.Equal("* Escriba un Responsable." & vbNewLine & "* Seleccione una Fenología." & vbNewLine, Mensajes(Sub() F.PSInsp.MenuItem1.PerformClick()))
                       F.PSInsp.MenuItem2.PerformClick()
                       ' After the rejected save, closing the form leaves only the two stored
                       ' inspections.
                       Assert.Equal(2, CType(F.BasePSI.DataGrid1.DataSource, DataTable).Rows.Count)
                   End Sub)
    End Sub

End Class
