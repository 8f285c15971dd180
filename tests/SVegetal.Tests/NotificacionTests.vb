''' <summary>
''' Tests the notification form, opened new through NuevaNotificacion or for editing through
''' BaseNOT's Button2. Llenar sets every field a new record needs, MenuItem1 saves, and Tabla reads
''' OCURRENCIA_VIGFIT to check what was inserted or updated. The tests cover the combo contents, the
''' number a new record gets, a second save that inserts nothing, and the validation messages.
''' </summary>
Public Class NotificacionTests

    ' Predios → Notificaciones of plot 1500000001 → Nuevo.
    Sub NuevaNotificacion()
        AbrirPredios(1)
        Pulsar(F.Predios, "ButtonModulo")
        Pulsar(F.BaseNOT, "Button1")
    End Sub

    ' Fills every field of a new notification.
    Sub Llenar(ByVal N As S_Vegetal.Notificacion)
        N.RadioButtonAlmacen.Checked = True
        N.ComboBoxMedios.SelectedIndex = 2
        N.ComboBoxFuente.SelectedIndex = 0
        N.ComboBoxNombreFuente.SelectedIndex = 1
        N.DateTimePickerInicio.Value = New Date(2012, 3, 1)
        N.DateTimePickerNot.Value = New Date(2012, 3, 2)
        N.TextBoxNotificador.Text = "Rosa Chavez"
        N.TextBoxDescrip.Text = "Hojas amarillas"
        N.ComboBoxExpl.SelectedIndex = 0
    End Sub

    <Fact>
    Public Sub ListaMediosFuentesYLosAgentesDeLaSede()
        EnPrograma(Sub()
                       NuevaNotificacion()
                       Dim N = F.Notificacion
                       Assert.True(N.Visible And Not F.BaseNOT.Visible)
                       Assert.Equal({"Oral 01", "Escrito 02", "Telefono 05"}, N.ComboBoxMedios.Items.Cast(Of Object).Select(AddressOf Item))
                       Assert.Equal({"Productor 01", "Autoridad 02"}, N.ComboBoxFuente.Items.Cast(Of Object).Select(AddressOf Item))
                       ' Selecting the second source reloads ComboBoxNombreFuente with only that
                       ' source's names.
                       N.ComboBoxFuente.SelectedIndex = 1
                       Assert.Equal({"Municipalidad de Huaral 03"}, N.ComboBoxNombreFuente.Items.Cast(Of Object).Select(AddressOf Item))
                   End Sub)
    End Sub

    <Fact>
    Public Sub GrabarInsertaConElSiguienteNumeroUnaSolaVez()
        EnPrograma(Sub()
                       NuevaNotificacion()
                       Dim N = F.Notificacion
                       Llenar(N)
                       Assert.Equal("Registro Guardado...", Mensajes(Sub() N.MenuItem1.PerformClick()))
                       ' A second MenuItem1 on the same form is refused, so the table ends with
                       ' the seeded notification plus exactly one new row.
                       Assert.Equal("El registro ya fue guardado...", Mensajes(Sub() N.MenuItem1.PerformClick()))
                       Dim filas As DataTable = Tabla("SELECT * FROM OCURRENCIA_VIGFIT ORDER BY NUME_REGI_DEN")
                       Assert.Equal(2, filas.Rows.Count)
                       ' The new record is row 1 in number order and is numbered 2, after the
                       ' seeded 1. Selections are stored as codes: Almacen becomes A, and index 2
                       ' of ComboBoxMedios becomes 05. Dates are compared by day only.
                       Assert.Equal({"028", "2", "1000000001", "1500000001", "A", "05", "01", "02", "2012-03-01", "2012-03-02", "Rosa Chavez", "Hojas amarillas", "A", "1"},
                                    filas.Rows(1).ItemArray.Select(Function(x) If(TypeOf x Is Date, CDate(x).ToString("yyyy-MM-dd"), CStr(x))))
                   End Sub)
    End Sub

    <Fact>
    Public Sub GrabarNumeraTrasElMayorAunqueSeaTexto()
        EnPrograma(Sub()
                       ' Numbers 9 and 10 are stored as text, where "9" sorts after "10", so the
                       ' next number has to come from the numeric maximum.
                       For Each numero As String In {"9", "10"}
                           Ejecutar("INSERT INTO OCURRENCIA_VIGFIT (CODI_SEDE_SED, NUME_REGI_DEN, CODI_PROD_PRO, CODI_PRED_PRE) VALUES ('028', '" & numero & "', '1000000001', '1500000001')")
                       Next
                       NuevaNotificacion()
                       Dim N = F.Notificacion
                       Llenar(N)
                       Assert.Equal("Registro Guardado...", Mensajes(Sub() N.MenuItem1.PerformClick()))
                       ' The new record gets 11, one past the numeric maximum of 10, and the
                       ' expected list is in text order: "1", "10", "11", "9".
                       Assert.Equal({"1", "10", "11", "9"}, Tabla("SELECT NUME_REGI_DEN FROM OCURRENCIA_VIGFIT ORDER BY NUME_REGI_DEN").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
                   End Sub)
    End Sub

    <Fact>
    Public Sub GrabarActualizaLaEditada()
        EnPrograma(Sub()
                       AbrirPredios(1)
                       Pulsar(F.Predios, "ButtonModulo")
                       Pulsar(F.BaseNOT, "Button2")
                       F.Notificacion.TextBoxDescrip.Text = "Daño en mazorcas"
                       F.Notificacion.RadioButtonAlmacen.Checked = True
                       Assert.Equal("Registro Guardado...", Mensajes(Sub() F.Notificacion.MenuItem1.PerformClick()))
                       Dim filas As DataTable = Tabla("SELECT NUME_REGI_DEN, FLAG_ALMACEN_CAMPO, DESC_PROB_DEN, PDA FROM OCURRENCIA_VIGFIT")
                       ' The edit overwrote record 1 in place: there is still one row, now with A
                       ' and the new description.
                       Assert.Equal({"1|A|Daño en mazorcas|1"}, filas.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)))
                   End Sub)
    End Sub

    <Fact>
    Public Sub GrabarRechazaCamposVaciosYFechasCruzadas()
        EnPrograma(Sub()
                       NuevaNotificacion()
                       Dim N = F.Notificacion
                       Dim faltan As String = "* Seleccione Almacen/Campo.|* Seleccione un Medio.|* Seleccione una Fuente.|* Seleccione un Nombre de Fuente.|* Escriba un Notificador.|* Escriba una Descripción.|* Seleccione un Tipo de Explotacion.|"
                       Assert.Equal(faltan.Replace("|", vbNewLine), Mensajes(Sub() N.MenuItem1.PerformClick()))
                       ' A start date one day after the notification date appends the date message
                       ' at the end of the list.
                       N.DateTimePickerInicio.Value = N.DateTimePickerNot.Value.AddDays(1)
                       Assert.EndsWith("* La fecha de Inicio no puede ser mayor a la fecha de notificacion, y la fecha de notificacion no puede ser mayor a la fecha actual." & vbNewLine, Mensajes(Sub() N.MenuItem1.PerformClick()))
                       ' Neither refused save inserted anything, so only the seeded notification
                       ' remains.
                       Assert.Single(Tabla("SELECT * FROM OCURRENCIA_VIGFIT").Rows)
                   End Sub)
    End Sub

End Class
