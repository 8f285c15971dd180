Imports System.Data.SqlServerCe
''' <summary>
''' Saves one inspection of a crop record in PREDIO_PILOTO_SUPERVISION, keyed by sede, producer,
''' plot, crop record and a sequence number.
''' </summary>
Public Class PSInsp

    ''' <summary>
    ''' Going back shows BasePSI and calls BasePS.irBaseIspeccion before this form hides.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        BasePSI.Show()
        BasePS.irBaseIspeccion()
        Me.Hide()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' LabelGrabar holds "s" while the record is unsaved. A successful save sets it to "n", and
        ' after that pressing save again only shows the warning.
        If LabelGrabar.Text = "s" Then
            'VALIDAR
            Dim c_error As String = ""
            If TextBoxNomRes.Text = "" Then c_error = c_error & "* Escriba un Responsable." & vbNewLine
            ' Only the responsible's name and the stage are required.
            If ComboBoxFenologia.Text = "" Then c_error = c_error & "* Seleccione una Fenología." & vbNewLine

            If c_error.Length = 0 Then
                Try
                    Dim NUM_SECU As Integer
                    Dim ad1 As New SqlCeDataAdapter
                    Dim cn1 As New SqlCeConnection
                    Dim ds1 As New DataSet

                    cn1.ConnectionString = Login.coneccion1
                    Dim command As SqlCeCommand = cn1.CreateCommand()
                    ' @Param1 to @Param5 are the key, shared by every statement below.
                    command.Parameters.Add(New SqlCeParameter("@Param1", Login.ComboBoxSede.Text.Substring(0, 3)))
                    command.Parameters.Add(New SqlCeParameter("@Param2", Predios.TextBoxCodPro.Text))
                    ' The plot and the crop record come from column 0 of the rows selected in
                    ' Predios and BasePS.
                    command.Parameters.Add(New SqlCeParameter("@Param3", Predios.DataGrid1.Item(Predios.DataGrid1.CurrentRowIndex, 0)))
                    command.Parameters.Add(New SqlCeParameter("@Param4", BasePS.DataGrid1.Item(BasePS.DataGrid1.CurrentRowIndex, 0)))
                    ' The caption picks the mode: "Registro Inspección N" inserts with a new
                    ' sequence, and any other caption updates the row chosen in BasePSI.
                    If Me.Text = "Registro Inspección N" Then
                        ' The next sequence is the highest for this sede, producer, plot and crop
                        ' record plus one; row 0 holds the highest.
                        command.CommandText = "SELECT CODI_SECU_SEC FROM PREDIO_PILOTO_SUPERVISION WHERE CODI_SEDE_SED=@Param1 AND CODI_PROD_PRO=@Param2 AND CODI_PRED_PRE=@Param3 AND NUME_REGI_PRE=@Param4 ORDER BY CODI_SECU_SEC DESC"
                        ad1.SelectCommand = command
                        ad1.Fill(ds1)
                        ' For example, stored sequences 1, 2 and 4 put 4 in row 0, so the new
                        ' sequence is 5; with no rows it is 1.
                        If ds1.Tables(0).Rows.Count = 0 Then
                            NUM_SECU = 1
                        Else
                            NUM_SECU = Val(ds1.Tables(0).Rows(0).Item(0).ToString) + 1
                        End If
                        command.CommandText = "INSERT INTO PREDIO_PILOTO_SUPERVISION (CODI_SEDE_SED, CODI_PROD_PRO, CODI_PRED_PRE, NUME_REGI_PRE, CODI_SECU_SEC, FECH_SUPE_SUP, CODI_RESP_SUP, NOMBRE_RESPONSABLE, CODI_NIVE_UNO, TEMP_SUPE_SUP, HUME_SUPE_SUP, CLIM_SUPE_SUP, SUEL_SUPE_SUP, OBSE_SUPE_SUP, PDA) values(@Param1, @Param2, @Param3, @Param4, @Param5, @Param6, @Param7, @Param8, @Param9, @Param10, @Param11, @Param12, @Param13, @Param14, 1)"
                    Else
                        command.CommandText = "UPDATE PREDIO_PILOTO_SUPERVISION SET FECH_SUPE_SUP=@Param6, CODI_RESP_SUP=@Param7, NOMBRE_RESPONSABLE=@Param8, CODI_NIVE_UNO=@Param9, TEMP_SUPE_SUP=@Param10, HUME_SUPE_SUP=@Param11, CLIM_SUPE_SUP=@Param12, SUEL_SUPE_SUP=@Param13, OBSE_SUPE_SUP=@Param14 WHERE CODI_SEDE_SED=@Param1 AND CODI_PROD_PRO=@Param2 AND CODI_PRED_PRE=@Param3 AND NUME_REGI_PRE=@Param4 AND CODI_SECU_SEC=@Param5"
                        ' On update the sequence is the one in column 0 of BasePSI's selected row.
                        NUM_SECU = BasePSI.DataGrid1.Item(BasePSI.DataGrid1.CurrentRowIndex, 0)
                    End If
                    ' @Param5 is added only after the SELECT has run, so that query carries just
                    ' the four key values.
                    command.Parameters.Add(New SqlCeParameter("@Param5", NUM_SECU))
                    command.Parameters.Add(New SqlCeParameter("@Param6", DateTimePicker2.Value))
                    command.Parameters.Add(New SqlCeParameter("@Param7", TextBoxCodRes.Text))
                    command.Parameters.Add(New SqlCeParameter("@Param8", TextBoxNomRes.Text))
                    ' The stage code is the end of the item text, after its last space.
                    command.Parameters.Add(New SqlCeParameter("@Param9", ComboBoxFenologia.Text.Trim.Substring(ComboBoxFenologia.Text.Trim.LastIndexOf(" ") + 1)))
                    command.Parameters.Add(New SqlCeParameter("@Param10", ComboBoxTemp.Text))
                    command.Parameters.Add(New SqlCeParameter("@Param11", ComboBoxHumedad.Text))
                    command.Parameters.Add(New SqlCeParameter("@Param12", TextBoxClima.Text))
                    command.Parameters.Add(New SqlCeParameter("@Param13", ComboBoxSuelo.Text))
                    command.Parameters.Add(New SqlCeParameter("@Param14", TextBoxObs.Text))
                    ' The connection is opened only for the INSERT or UPDATE; the SELECT's adapter
                    ' opened and closed it on its own.
                    cn1.Open()
                    command.ExecuteNonQuery()
                    cn1.Close()

                    MessageBox.Show("Registro Guardado...")
                    ' Only a completed write reaches this line, so a failure leaves the record
                    ' open to another try.
                    LabelGrabar.Text = "n"
                Catch ex As Exception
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
