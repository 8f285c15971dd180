Public Class LoginTests

    <Fact>
    Public Sub ListaLasSedesYPideLaContraseña()
        EnPrograma(Sub()
                       Assert.Equal({"028-Lima-Callao", "015-Junin"}, F.Login.ComboBoxSede.Items.Cast(Of String).ToArray)
                       F.Login.TextBoxContraseña.Text = ""
                       Assert.Equal("* Escriba una Contraseña." & vbCrLf, Mensajes(Sub() F.Login.MenuItem1.PerformClick()))
                       Assert.True(F.Login.Visible)
                   End Sub)
    End Sub

End Class
