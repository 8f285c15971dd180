''' <summary>
''' Checks the plot list of producer 1000000001. One test covers the code proposed for a new
''' handheld plot, 9000000001 or the next one after it. The other covers which plots Button3 may
''' delete: those with animals and those on the server are refused after the confirmation.
''' </summary>
Public Class PrediosTests

    <Fact>
    Public Sub NuevoProponeElSiguienteCodigoDelPda()
        EnPrograma(Sub()
                       AbrirPredios(0)
                       Pulsar(F.Predios, "Button1")
                       ' Handheld plot 9000000001 already exists, so New proposes 9000000002 and
                       ' fills in the producer's code.
                       Assert.Equal({"Nuevo Predio.", "1000000001", "9000000002"}, {F.EditarPredio.Text, F.EditarPredio.TextBoxCodigo.Text, F.EditarPredio.TextBoxCodPre.Text})
                       Assert.True(F.EditarPredio.Visible And Not F.Predios.Visible)
                       ' Without handheld plots the first code is proposed.
                       F.Predios.DataGrid1.CurrentRowIndex = 2
                       ' Row 2 is handheld plot 9000000001, and answering OK deletes it.
                       Mensajes(Sub() Pulsar(F.Predios, "Button3"))
                       Pulsar(F.Predios, "Button1")
                       Assert.Equal("9000000001", F.EditarPredio.TextBoxCodPre.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub BorrarSoloEliminaUnPredioDelPdaSinAnimales()
        EnPrograma(Sub()
                       AbrirPredios(0, 1)
                       Dim pregunta As String = "Se eliminará permanentemente el registro seleccionado...  " & vbNewLine & "¿DESEA CONTINUAR?"
                       ' Row 1 has animals, so the deletion is refused after the question.
                       Assert.Equal(pregunta & "|No se puede eliminar el Predio porque tiene Animales registrados...", Mensajes(Sub() Pulsar(F.Predios, "Button3")))
                       F.Predios.DataGrid1.CurrentRowIndex = 0
                       ' Row 0 is a server plot and cannot be deleted.
                       Assert.Equal(pregunta & "|No se puede eliminar el Predio porque esta registrado en el servidor de ELLADEX...", Mensajes(Sub() Pulsar(F.Predios, "Button3")))
                       F.Predios.DataGrid1.CurrentRowIndex = 2
                       Assert.Equal(pregunta, Mensajes(Sub() Pulsar(F.Predios, "Button3")))
                       ' Rows are joined with "|", so the first 10 characters are the plot code.
                       ' Only 9000000001 is gone.
                       Assert.Equal({"1500000001", "1500000002"}, Filas(F.Predios.DataGrid1).Select(Function(r) r.Substring(0, 10)))
                   End Sub)
    End Sub

End Class
