' Lists the notifications for the producer and property chosen on Predios, and from the selected
' grid row opens Notificacion blank or filled, opens BaseNOTVERI with that notification's
' verifications, or deletes the record. Each query filters on four values: the first three
' characters of Login.ComboBoxSede, Predios.TextBoxCodPro, column 0 of Predios' current grid row,
' and column 0 of this form's current row. Both forms therefore need a current row before any
' button is used. Connections come from Login.coneccion1, and each form is hidden rather than
' closed, so its fields keep their values.
Imports System.Data.SqlServerCe
Public Class BaseNOT

    ''' <summary>
    ''' Returns to Predios. Hiding keeps this form's grid and text boxes for when it is shown again.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Predios.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' New-entry path: the title ends in "N" instead of the "E" set by Button2, and every input is
    ''' reset so nothing is left over from a record loaded earlier.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Notificacion.Text = "Registro de Notificaciones N"
        Try
            Notificacion.Show()
            Notificacion.TextBoxPro.Text = TextBoxPro.Text
            Notificacion.TextBoxPre.Text = TextBoxPre.Text
            ' Neither radio button is checked, so the user has to pick the location type.
            Notificacion.RadioButtonAlmacen.Checked = False
            Notificacion.RadioButtonCampo.Checked = False
            Notificacion.ComboBoxMedios.SelectedIndex = -1
            Notificacion.ComboBoxFuente.SelectedIndex = -1
            Notificacion.ComboBoxNombreFuente.SelectedIndex = -1
            Notificacion.DateTimePickerInicio.Value = Date.Now
            Notificacion.DateTimePickerNot.Value = Date.Now

            Notificacion.TextBoxNotificador.Text = ""
            Notificacion.TextBoxDescrip.Text = ""
            Notificacion.ComboBoxExpl.SelectedIndex = -1
            ' Same marker value that Button2_Click sets after loading a record.
            Notificacion.LabelGrabar.Text = "s"
            Me.Hide()

        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Hide runs only after irNOTveri succeeds, so on an exception this form stays visible and the
    ''' message box is shown over it.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            irNOTveri()
            BaseNOTVERI.Show()
            Me.Hide()
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Public, so other code can refresh BaseNOTVERI. The notification box shows columns 0 and 1 of
    ''' the current row joined by a hyphen, and the query keys on column 0 alone.
    ''' </summary>
    Public Sub irNOTveri()
        BaseNOTVERI.TextBoxProductor.Text = TextBoxPro.Text
        BaseNOTVERI.TextBoxPredio.Text = TextBoxPre.Text
        BaseNOTVERI.TextBoxNotificacion.Text = DataGrid1.Item(DataGrid1.CurrentRowIndex, 0) + "-" + DataGrid1.Item(DataGrid1.CurrentRowIndex, 1)
        Dim da As New SqlCeDataAdapter()
        Dim conn As New SqlCeConnection()
        Dim comm As New SqlCeCommand()
        Dim datset As New DataSet()
        conn.ConnectionString = Login.coneccion1
        comm.Connection = conn
        ' The aliases Nº and Fecha Verificacion are the column names that the width settings below
        ' look up, so renaming an alias breaks those lines.
        comm.CommandText = "SELECT CORRELATIVO AS [Nº], FECH_VERI_DEN AS [Fecha Verificacion] FROM OCURRENCIA_VIGFIT_CULTIVO " + _
        "WHERE CODI_SEDE_SED=@Param1 AND CODI_PROD_PRO=@Param2 AND CODI_PRED_PRE=@Param3 AND NUME_REGI_DEN=@Param4"
        ' Substring(0, 3) throws if the sede text is shorter than three characters.
        comm.Parameters.Add(New SqlCeParameter("@Param1", SqlDbType.NVarChar)).Value = Login.ComboBoxSede.Text.Substring(0, 3)
        comm.Parameters.Add(New SqlCeParameter("@Param2", SqlDbType.NVarChar)).Value = Predios.TextBoxCodPro.Text
        comm.Parameters.Add(New SqlCeParameter("@Param3", SqlDbType.NVarChar)).Value = Predios.DataGrid1.Item(Predios.DataGrid1.CurrentRowIndex, 0)
        comm.Parameters.Add(New SqlCeParameter("@Param4", SqlDbType.NVarChar)).Value = DataGrid1.Item(DataGrid1.CurrentRowIndex, 0)
        da.SelectCommand = comm
        ' Loads at most 10 records, starting at record 0, into a table named
        ' OCURRENCIA_VIGFIT_CULTIVO. That name must equal the table style's MappingName for the
        ' style to apply.
        da.Fill(datset, 0, 10, "OCURRENCIA_VIGFIT_CULTIVO")

        BaseNOTVERI.DataGrid1.DataSource = datset.Tables(0)
        Dim tablestyle As New DataGridTableStyle()
        tablestyle.MappingName = "OCURRENCIA_VIGFIT_CULTIVO"
        ' Clearing first lets this run again, since the style collection rejects a second style
        ' with the same mapping name.
        BaseNOTVERI.DataGrid1.TableStyles.Clear()
        BaseNOTVERI.DataGrid1.TableStyles.Add(tablestyle)
        ' The added style has no column styles of its own, so these lookups rely on the grid
        ' generating one for each bound column. The widths are 22 and 200 pixels.
        BaseNOTVERI.DataGrid1.TableStyles("OCURRENCIA_VIGFIT_CULTIVO").GridColumnStyles("Nº").Width = 22
        BaseNOTVERI.DataGrid1.TableStyles("OCURRENCIA_VIGFIT_CULTIVO").GridColumnStyles("Fecha Verificacion").Width = 200

        BaseNOTVERI.Show()
    End Sub

    ''' <summary>
    ''' Edit path: reads the full notification row from OCURRENCIA_VIGFIT with the same four filters
    ''' used in irNOTveri. Fill opens and closes the connection itself.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Notificacion.Text = "Registro de Notificaciones E"
        Try
            Dim da As New SqlCeDataAdapter()
            Dim conn As New SqlCeConnection()
            Dim comm As New SqlCeCommand()
            Dim datset As New DataSet()
            conn.ConnectionString = Login.coneccion1
            comm.Connection = conn

            comm.CommandText = "SELECT * FROM OCURRENCIA_VIGFIT WHERE CODI_SEDE_SED=@Param1 AND CODI_PROD_PRO=@Param2 AND CODI_PRED_PRE=@Param3 AND NUME_REGI_DEN=@Param4"
            comm.Parameters.Add(New SqlCeParameter("@Param1", SqlDbType.NVarChar)).Value = Login.ComboBoxSede.Text.Substring(0, 3)
            comm.Parameters.Add(New SqlCeParameter("@Param2", SqlDbType.NVarChar)).Value = Predios.TextBoxCodPro.Text
            comm.Parameters.Add(New SqlCeParameter("@Param3", SqlDbType.NVarChar)).Value = Predios.DataGrid1.Item(Predios.DataGrid1.CurrentRowIndex, 0)
            comm.Parameters.Add(New SqlCeParameter("@Param4", SqlDbType.NVarChar)).Value = DataGrid1.Item(DataGrid1.CurrentRowIndex, 0)
            da.SelectCommand = comm
            da.Fill(datset)

            ' The form is shown before its fields are filled, which is why the Catch hides it
            ' again on any failure.
            Notificacion.Show()
            Notificacion.TextBoxPro.Text = TextBoxPro.Text
            Notificacion.TextBoxPre.Text = TextBoxPre.Text

            ' Rows(0) throws when no record matches, and the Catch shows it. Items 4 to 12 depend on
            ' the column order of the table returned by SELECT *.
            If datset.Tables(0).Rows(0).Item(4).ToString.Trim = "A" Then
                Notificacion.RadioButtonAlmacen.Checked = True
                Notificacion.RadioButtonCampo.Checked = False
            Else
                Notificacion.RadioButtonAlmacen.Checked = False
                Notificacion.RadioButtonCampo.Checked = True
            End If
            Dim i As Integer
            ' Picks the first item whose text ends with the stored code; setting i to Count ends the
            ' loop. With no match, nothing is selected.
            Notificacion.ComboBoxMedios.SelectedIndex = -1
            For i = 0 To Notificacion.ComboBoxMedios.Items.Count - 1
                If Notificacion.ComboBoxMedios.Items(i).ToString.EndsWith(datset.Tables(0).Rows(0).Item(5).ToString.Trim) Then
                    Notificacion.ComboBoxMedios.SelectedIndex = i
                    i = Notificacion.ComboBoxMedios.Items.Count
                End If
            Next
            ' Same suffix match for the source combo against column 6. For example, a stored 3
            ' also matches an item ending in 13, and the earlier item in the list wins.
            Notificacion.ComboBoxFuente.SelectedIndex = -1
            For i = 0 To Notificacion.ComboBoxFuente.Items.Count - 1
                If Notificacion.ComboBoxFuente.Items(i).ToString.EndsWith(datset.Tables(0).Rows(0).Item(6).ToString.Trim) Then
                    Notificacion.ComboBoxFuente.SelectedIndex = i
                    i = Notificacion.ComboBoxFuente.Items.Count
                End If
            Next

            Notificacion.ComboBoxNombreFuente.SelectedIndex = -1
            For i = 0 To Notificacion.ComboBoxNombreFuente.Items.Count - 1
                If Notificacion.ComboBoxNombreFuente.Items(i).ToString.EndsWith(datset.Tables(0).Rows(0).Item(7).ToString.Trim) Then
                    Notificacion.ComboBoxNombreFuente.SelectedIndex = i
                    i = Notificacion.ComboBoxNombreFuente.Items.Count
                End If
            Next

            ' Columns 8 and 9 are assigned to Value directly, so a value that is not a date throws
            ' and ends in the Catch.
            Notificacion.DateTimePickerInicio.Value = datset.Tables(0).Rows(0).Item(8)
            Notificacion.DateTimePickerNot.Value = datset.Tables(0).Rows(0).Item(9)

            Notificacion.TextBoxNotificador.Text = datset.Tables(0).Rows(0).Item(10).ToString
            Notificacion.TextBoxDescrip.Text = datset.Tables(0).Rows(0).Item(11).ToString
            ' Explanation combo, matched on column 12 the same way as the other combos.
            Notificacion.ComboBoxExpl.SelectedIndex = -1
            For i = 0 To Notificacion.ComboBoxExpl.Items.Count - 1
                If Notificacion.ComboBoxExpl.Items(i).ToString.EndsWith(datset.Tables(0).Rows(0).Item(12).ToString.Trim) Then
                    Notificacion.ComboBoxExpl.SelectedIndex = i
                    i = Notificacion.ComboBoxExpl.Items.Count
                End If
            Next
            Notificacion.LabelGrabar.Text = "s"
            Notificacion.Show()
            Me.Hide()
        Catch ex As Exception
            Notificacion.Hide()
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected notification without asking for confirmation. After the message it
    ''' calls Predios.irNOT.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim conexion As New SqlCeConnection()
        Try
            Dim cmd As SqlCeCommand

            conexion.ConnectionString = Login.coneccion1
            cmd = conexion.CreateCommand
            ' Parameter order differs from the SELECT statements: here @Param2 is the notification
            ' number and @Param3 is the producer code.
            cmd.CommandText = "DELETE FROM OCURRENCIA_VIGFIT WHERE CODI_SEDE_SED=@Param1 AND NUME_REGI_DEN=@Param2 AND CODI_PROD_PRO=@Param3 AND CODI_PRED_PRE=@Param4 "

            With cmd
                Dim par As New SqlCeParameter("@Param1", SqlDbType.NVarChar)
                .Parameters.Add(par)
                par = New SqlCeParameter("@Param2", SqlDbType.NVarChar)
                .Parameters.Add(par)
                par = New SqlCeParameter("@Param3", SqlDbType.NVarChar)
                .Parameters.Add(par)
                par = New SqlCeParameter("@Param4", SqlDbType.NVarChar)
                .Parameters.Add(par)
            End With

            conexion.Open()
            cmd.Prepare()

            cmd.Parameters("@Param1").Value = Login.ComboBoxSede.Text.Substring(0, 3)
            cmd.Parameters("@Param2").Value = DataGrid1.Item(DataGrid1.CurrentRowIndex, 0)
            cmd.Parameters("@Param3").Value = Predios.TextBoxCodPro.Text
            cmd.Parameters("@Param4").Value = Predios.DataGrid1.Item(Predios.DataGrid1.CurrentRowIndex, 0)
            cmd.ExecuteNonQuery()
            conexion.Close()

            MessageBox.Show("Registro Eliminado...")
            Predios.irNOT()
        Catch ex As Exception
            ' The connection is also closed in the error path, which covers a failure after Open.
            conexion.Close()
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

End Class
