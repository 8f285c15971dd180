' Records a notification for the producer and plot selected on the Predios form, in a local SQL
' Server Compact database. On load the form fills its medium and source-type lists from lookup
' tables. Choosing a source type fills the list of source names for that type and the current
' site. Saving validates the fields and then inserts a new record or updates the one selected on
' BaseNOT, depending on the form's title. Each list item carries its code at the end of its text,
' and every query and save reads the code back from there. LabelGrabar blocks a second save of the
' same entry.
Imports System.Data
Imports System.Data.SqlServerCe
Public Class Notificacion

    ''' <summary>
    ''' Hides this form rather than closing it, so its field values stay for the next Show, and
    ''' brings BaseNOT back to the front.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        BaseNOT.Show()
        Predios.irNOT()
        Me.Hide()
    End Sub


    ''' <summary>
    ''' Each adapter Fill opens and closes the connection itself, so no explicit Open or Close is
    ''' needed here.
    ''' </summary>
    Private Sub Notificacion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim ad1 As New SqlCeDataAdapter
        Dim cn1 As New SqlCeConnection
        Dim cm1 As New SqlCeCommand
        Dim ds1 As New DataSet
        Dim i As Integer

        cn1.ConnectionString = Login.coneccion1
        cm1.Connection = cn1
        ad1.SelectCommand = cm1


        ' Column 0 of the lookup rows is read as the code and column 1 as the name.
        cm1.CommandText = "SELECT * FROM TIPOS_MEDIOS_NOTIFICACION"
        ds1.Tables.Clear()
        ad1.Fill(ds1)

        ComboBoxMedios.Items.Clear()
        For i = 0 To ds1.Tables(0).Rows.Count - 1
            ' Each item is the name, a run of spaces, then the code. Later code takes the code
            ' back from the end of the text. For example, "Radio" plus spaces plus "03" yields
            ' "03" with Substring(Length - 2, 2), so codes must be exactly two characters.
            ComboBoxMedios.Items.Add(ds1.Tables(0).Rows(i).Item(1).ToString & "                                                                       " & ds1.Tables(0).Rows(i).Item(0).ToString)
        Next i

        cm1.CommandText = "SELECT * FROM TIPOS_AGENTES_NOTIFICANTES"
        ' Clearing the tables before the second Fill makes Tables(0) hold only agent types, not
        ' rows merged into the medium table.
        ds1.Tables.Clear()
        ad1.Fill(ds1)

        ComboBoxFuente.Items.Clear()
        For i = 0 To ds1.Tables(0).Rows.Count - 1
            ComboBoxFuente.Items.Add(ds1.Tables(0).Rows(i).Item(1).ToString & "                                              " & ds1.Tables(0).Rows(i).Item(0).ToString)
        Next i

        ' Both date pickers show day/month/year.
        DateTimePickerInicio.Format = DateTimePickerFormat.Custom
        DateTimePickerInicio.CustomFormat = "dd/MM/yyyy"
        DateTimePickerNot.Format = DateTimePickerFormat.Custom
        DateTimePickerNot.CustomFormat = "dd/MM/yyyy"
    End Sub

    Private Sub ComboBoxFuente_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFuente.SelectedIndexChanged
        ' Any failure, such as a source text shorter than two characters, is caught and the
        ' handler simply ends.
        Try
            Dim ad1 As New SqlCeDataAdapter
            Dim cn1 As New SqlCeConnection
            Dim cm1 As New SqlCeCommand
            Dim ds1 As New DataSet
            Dim i As Integer

            cn1.ConnectionString = Login.coneccion1
            cm1.Connection = cn1
            ad1.SelectCommand = cm1

            cm1.CommandText = "SELECT CODI_AGEN_TAN, NOMB_AGEN_TAN FROM AGENTES_NOTIFICANTES WHERE TIPO_AGEN_NOT=@TipoAgen AND CODI_SEDE_SED=@Sede"
            ' The agent type is the last two characters of the chosen source item. The site is the
            ' first three characters of the site chosen at login.
            cm1.Parameters.Add(New SqlCeParameter("@TipoAgen", ComboBoxFuente.Text.Substring(ComboBoxFuente.Text.Length - 2, 2)))
            cm1.Parameters.Add(New SqlCeParameter("@Sede", Login.ComboBoxSede.Text.Substring(0, 3)))
            ds1.Tables.Clear()
            ad1.Fill(ds1)

            ComboBoxNombreFuente.Items.Clear()
            ' An empty result leaves the name list empty, which makes the validation on save fail.
            For i = 0 To ds1.Tables(0).Rows.Count - 1
                ComboBoxNombreFuente.Items.Add(ds1.Tables(0).Rows(i).Item(1).ToString & "                                              " & ds1.Tables(0).Rows(i).Item(0).ToString)
            Next i
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        ' "s" means the entry has not been saved yet. After a successful save it is set to "n", so
        ' later clicks only report that the record was already saved.
        If LabelGrabar.Text = "s" Then
            'VALIDAR
            Dim c_error As String = ""
            ' Every failed check adds one line to c_error, so the user sees all problems in one
            ' message. Nothing is written unless c_error is empty.
            If RadioButtonAlmacen.Checked = False And RadioButtonCampo.Checked = False Then c_error = c_error & "* Seleccione Almacen/Campo." & vbNewLine
            If ComboBoxMedios.Text = "" Then c_error = c_error & "* Seleccione un Medio." & vbNewLine
            If ComboBoxFuente.Text = "" Then c_error = c_error & "* Seleccione una Fuente." & vbNewLine
            If ComboBoxNombreFuente.Text = "" Then c_error = c_error & "* Seleccione un Nombre de Fuente." & vbNewLine
            If TextBoxNotificador.Text = "" Then c_error = c_error & "* Escriba un Notificador." & vbNewLine
            If TextBoxDescrip.Text = "" Then c_error = c_error & "* Escriba una Descripción." & vbNewLine
            If ComboBoxExpl.Text = "" Then c_error = c_error & "* Seleccione un Tipo de Explotacion." & vbNewLine
            ' For example, a start date of 05/03 and a notification date of 04/03 fails, as does
            ' any notification date later than now. Values are compared with their time parts.
            If DateTimePickerInicio.Value > DateTimePickerNot.Value Or DateTimePickerNot.Value > Date.Now Then
                c_error = c_error & "* La fecha de Inicio no puede ser mayor a la fecha de notificacion, y la fecha de notificacion no puede ser mayor a la fecha actual." & vbNewLine
            End If

            If c_error.Length = 0 Then
                'FIN VALIDAR
                Dim cn1 As New SqlCeConnection
                Try
                    Dim Fl_ALMAC_CAMP As String
                    Dim NUMR_REGI As String = ""
                    Dim ad1 As New SqlCeDataAdapter
                    Dim cm1 As New SqlCeCommand
                    Dim ds1 As New DataSet

                    cn1.ConnectionString = Login.coneccion1
                    cm1.Connection = cn1
                    ' The registration number is the highest existing one for this site, producer
                    ' and plot plus one. The numbers are text, so the descending order puts "9"
                    ' before "10": every row is read for the highest.
                    cm1.CommandText = "SELECT NUME_REGI_DEN FROM OCURRENCIA_VIGFIT WHERE CODI_SEDE_SED=@Sede AND CODI_PROD_PRO=@Prod AND CODI_PRED_PRE=@Pred ORDER BY NUME_REGI_DEN DESC"
                    ' Site, producer and plot here must match the values written into @Param1,
                    ' @Param3 and @Param4 below.
                    cm1.Parameters.Add(New SqlCeParameter("@Sede", Login.ComboBoxSede.Text.Substring(0, 3)))
                    cm1.Parameters.Add(New SqlCeParameter("@Prod", Predios.TextBoxCodPro.Text))
                    ' The plot code is the first column of the row currently selected in
                    ' Predios.DataGrid1.
                    cm1.Parameters.Add(New SqlCeParameter("@Pred", Predios.DataGrid1.Item(Predios.DataGrid1.CurrentRowIndex, 0)))
                    ad1.SelectCommand = cm1
                    ds1.Tables.Clear()
                    ad1.Fill(ds1)

                    ' No earlier records for this plot means numbering starts at "1".
                    If ds1.Tables(0).Rows.Count = 0 Then
                        NUMR_REGI = "1"
                    Else

                        ' For example, a highest value of "10" gives "11". Val returns 0 for text
                        ' that does not start with a number, which gives "1".
                        For Each fila As DataRow In ds1.Tables(0).Rows
                            If Val(fila.Item(0).ToString) >= Val(NUMR_REGI) Then NUMR_REGI = (Val(fila.Item(0).ToString) + 1).ToString
                        Next

                    End If

                    cn1.ConnectionString = Login.coneccion1
                    Dim command As SqlCeCommand = cn1.CreateCommand()
                    ' The form title decides the mode. Only the exact title "Registro de
                    ' Notificaciones N" inserts, and any other title updates the record whose key
                    ' is built from @Param1 to @Param4.
                    If Me.Text = "Registro de Notificaciones N" Then
                        command.CommandText = "INSERT INTO OCURRENCIA_VIGFIT (CODI_SEDE_SED, NUME_REGI_DEN, CODI_PROD_PRO, CODI_PRED_PRE, FLAG_ALMACEN_CAMPO, TIPO_MEDI_NOT, TIPO_AGEN_NOT, CODI_AGEN_TAN, FECH_REGI_DEN, FECH_NOTI_DEN, NOMB_NOTI_NOT, DESC_PROB_DEN, TIPO_EXPL_PRE, PDA) values(@Param1, @Param2, @Param3, @Param4, @Param5, @Param6, @Param7, @Param8, @Param9, @Param10, @Param11, @Param12, @Param13, @Param14)"
                    Else
                        command.CommandText = "UPDATE OCURRENCIA_VIGFIT SET FLAG_ALMACEN_CAMPO=@Param5, TIPO_MEDI_NOT=@Param6, TIPO_AGEN_NOT=@Param7, CODI_AGEN_TAN=@Param8, FECH_REGI_DEN=@Param9, FECH_NOTI_DEN=@Param10, NOMB_NOTI_NOT=@Param11, DESC_PROB_DEN=@Param12, TIPO_EXPL_PRE=@Param13, PDA=@Param14 WHERE CODI_SEDE_SED=@Param1 AND NUME_REGI_DEN=@Param2 AND CODI_PROD_PRO=@Param3 AND CODI_PRED_PRE=@Param4"
                    End If

                    ' All parameters are declared with their types before Prepare, and their
                    ' values are filled in afterwards.
                    Dim ParamCS As SqlCeParameter = New SqlCeParameter("@Param1", SqlDbType.NVarChar)
                    command.Parameters.Add(ParamCS)

                    ParamCS = New SqlCeParameter("@Param2", SqlDbType.NVarChar)
                    command.Parameters.Add(ParamCS)

                    ParamCS = New SqlCeParameter("@Param3", SqlDbType.NVarChar)
                    command.Parameters.Add(ParamCS)

                    ParamCS = New SqlCeParameter("@Param4", SqlDbType.NVarChar)
                    command.Parameters.Add(ParamCS)

                    ParamCS = New SqlCeParameter("@Param5", SqlDbType.NVarChar)
                    command.Parameters.Add(ParamCS)

                    ParamCS = New SqlCeParameter("@Param6", SqlDbType.NVarChar)
                    command.Parameters.Add(ParamCS)

                    ParamCS = New SqlCeParameter("@Param7", SqlDbType.NVarChar)
                    command.Parameters.Add(ParamCS)

                    ParamCS = New SqlCeParameter("@Param8", SqlDbType.NVarChar)
                    command.Parameters.Add(ParamCS)

                    ParamCS = New SqlCeParameter("@Param9", SqlDbType.DateTime)
                    command.Parameters.Add(ParamCS)

                    ParamCS = New SqlCeParameter("@Param10", SqlDbType.DateTime)
                    command.Parameters.Add(ParamCS)

                    ParamCS = New SqlCeParameter("@Param11", SqlDbType.NVarChar)
                    command.Parameters.Add(ParamCS)

                    ParamCS = New SqlCeParameter("@Param12", SqlDbType.NVarChar)
                    command.Parameters.Add(ParamCS)

                    ParamCS = New SqlCeParameter("@Param13", SqlDbType.NVarChar)
                    command.Parameters.Add(ParamCS)


                    ParamCS = New SqlCeParameter("@Param14", SqlDbType.NVarChar)
                    command.Parameters.Add(ParamCS)

                    ' The connection is opened explicitly here because ExecuteNonQuery, unlike the
                    ' adapter Fill, needs an open connection.
                    cn1.Open()
                    command.Prepare()

                    ' Validation has ensured one radio button is checked, so anything but Campo is
                    ' stored as "A".
                    Fl_ALMAC_CAMP = "A"
                    If RadioButtonCampo.Checked = True Then Fl_ALMAC_CAMP = "C"

                    command.Parameters("@Param1").Value = Login.ComboBoxSede.Text.Substring(0, 3)

                    If Me.Text = "Registro de Notificaciones N" Then
                        command.Parameters("@Param2").Value = NUMR_REGI
                    Else
                        ' When updating, the registration number is the first column of the row
                        ' selected in BaseNOT.DataGrid1, not the number computed above.
                        command.Parameters("@Param2").Value = BaseNOT.DataGrid1.Item(BaseNOT.DataGrid1.CurrentRowIndex, 0)
                    End If
                    command.Parameters("@Param3").Value = Predios.TextBoxCodPro.Text
                    command.Parameters("@Param4").Value = Predios.DataGrid1.Item(Predios.DataGrid1.CurrentRowIndex, 0)
                    command.Parameters("@Param5").Value = Fl_ALMAC_CAMP
                    ' Medium, source type and source name are stored as the last two characters of
                    ' their items. The exploitation type is stored as the last character of its
                    ' item.
                    command.Parameters("@Param6").Value = ComboBoxMedios.Text.Substring(ComboBoxMedios.Text.Length - 2, 2)
                    command.Parameters("@Param7").Value = ComboBoxFuente.Text.Substring(ComboBoxFuente.Text.Length - 2, 2)
                    command.Parameters("@Param8").Value = ComboBoxNombreFuente.Text.Substring(ComboBoxNombreFuente.Text.Length - 2, 2)
                    ' Both DateTime values include the time of day from the pickers.
                    command.Parameters("@Param9").Value = DateTimePickerInicio.Value
                    command.Parameters("@Param10").Value = DateTimePickerNot.Value
                    command.Parameters("@Param11").Value = TextBoxNotificador.Text
                    command.Parameters("@Param12").Value = TextBoxDescrip.Text
                    command.Parameters("@Param13").Value = ComboBoxExpl.Text.Substring(ComboBoxExpl.Text.Length - 1, 1)
                    ' PDA is always stored as "1".
                    command.Parameters("@Param14").Value = "1"

                    command.ExecuteNonQuery()
                    cn1.Close()

                    MessageBox.Show("Registro Guardado...")
                    ' Setting "n" is reached only after ExecuteNonQuery succeeds. A failed save
                    ' leaves "s", so the user can try again.
                    LabelGrabar.Text = "n"
                Catch ex As Exception
                    ' Closes the connection if it was opened before the error, then shows the full
                    ' exception text.
                    cn1.Close()
                    MessageBox.Show(ex.ToString())
                End Try
            Else
                MessageBox.Show(c_error)
            End If
        Else
            MessageBox.Show("El registro ya fue guardado...")
        End If
    End Sub
End Class
