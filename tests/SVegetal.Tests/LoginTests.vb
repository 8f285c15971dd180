''' <summary>
''' Checks the login form's site list and its empty-password message, which keeps Login on screen.
''' It also checks that module index 2 enters Transacciones, whose MenuItem2 leads back to Login.
''' </summary>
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

    <Fact>
    Public Sub IngresaATransaccionesYSaleALogin()
        EnPrograma(Sub()
                       F.Login.ComboBoxModulo.SelectedIndex = 2
                       F.Login.MenuItem1.PerformClick()
                       Assert.True(F.Transacciones.Visible And Not F.Login.Visible)
                       F.Transacciones.MenuItem2.PerformClick()
                       Assert.True(F.Login.Visible And Not F.Transacciones.Visible)
                   End Sub)
    End Sub

End Class
