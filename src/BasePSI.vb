' A form screen that lists inspection records for one crop and routes the user to other forms: a
' blank inspection, the selected inspection for editing, its pest list, deletion, or back to
' BasePS. It takes its context from other forms' current selections: BasePS.DataGrid1's current
' row (register in column 0, crop in column 1, profile code in column 5), Predios' producer code
' and grid, and the first three characters of Login.ComboBoxSede. The class-level adapter,
' connection, command and dataset are reused by CargarPSI and Button2_Click, so each use clears
' parameters and tables before filling. Button2_Click runs CargarPSI first, so the phenology list
' exists before a stored value is matched against it.
Imports System.Data.SqlServerCe
Public Class BasePSI
    Dim adapter As New SqlCeDataAdapter
    Dim connection As New SqlCeConnection
    Dim command As New SqlCeCommand
    Dim dtset As New DataSet
    ''' <summary>
    ''' Loop counter shared by every loop in the class; a loop ends early by setting it to the item
    ''' count.
    ''' </summary>
    Dim i As Integer
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Hides rather than closes this form, so its grid and text boxes keep their values for when it
    ''' is shown again.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        BasePS.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Starts a blank inspection; the title set by CargarPSI ends in N, while Button2_Click sets
    ''' one ending in E.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PSInsp.Show()
        CargarPSI()
        Me.Hide()
        
    End Sub

    ''' <summary>
    ''' Resets PSInsp to empty inputs and loads the phenology stages for the profile code in column
    ''' 5 of BasePS's current row. Errors are only shown in a message box, not rethrown, so a caller
    ''' such as Button2_Click carries on afterwards.
    ''' </summary>
    Sub CargarPSI()
        Try
            PSInsp.LabelGrabar.Text = "s"
            PSInsp.Text = "Registro Inspección N"
            PSInsp.TextBoxProd.Text = TextBoxPro.Text
            PSInsp.TextBoxPredio.Text = TextBoxPre.Text
            PSInsp.TextBoxCultivo.Text = TextBoxCul.Text
            PSInsp.DateTimePicker2.Value = Date.Now
            PSInsp.TextBoxNomRes.Text = ""
            connection.ConnectionString = Login.coneccion2
            command.Connection = connection
            adapter.SelectCommand = command
            command.CommandText = "SELECT DES_NIVE_UNO, CODI_NIVE_UNO FROM PERFIL_FENOLOGICO_VEGETAL WHERE CODI_PERF_FEN=@CodiPerf"
            command.Parameters.Clear()
            command.Parameters.Add(New SqlCeParameter("@CodiPerf", Convert.ToString(BasePS.DataGrid1.Item(BasePS.DataGrid1.CurrentRowIndex, 5))))
            ' Clearing the tables makes Fill build a fresh Tables(0) instead of merging rows from
            ' an earlier query on the shared dataset.
            dtset.Tables.Clear()
            adapter.Fill(dtset)
            PSInsp.ComboBoxFenologia.Items.Clear()
            For i = 0 To dtset.Tables(0).Rows.Count - 1
                ' Each item is the description, then 40 spaces, then the code. Button2_Click
                ' relies on the code coming last, after a space, when it matches with EndsWith.
                PSInsp.ComboBoxFenologia.Items.Add(dtset.Tables(0).Rows(i).Item(0).ToString + "                                        " + dtset.Tables(0).Rows(i).Item(1).ToString)
            Next
            ' Index -1 leaves every list unselected, so a new inspection starts with no preset
            ' values.
            PSInsp.ComboBoxFenologia.SelectedIndex = -1
            PSInsp.ComboBoxTemp.SelectedIndex = -1
            PSInsp.ComboBoxHumedad.SelectedIndex = -1
            PSInsp.ComboBoxSuelo.SelectedIndex = -1
            PSInsp.TextBoxClima.Text = ""
            PSInsp.TextBoxObs.Text = ""
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' If showing or loading fails, BasePSIP is hidden again and Me.Hide is skipped, so this form
    ''' stays in front.
    ''' </summary>
    Private Sub ButtonPlaga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPlaga.Click
        Try
            BasePSIP.Show()
            irBasePlagas()
            Me.Hide()
        Catch ex As Exception
            BasePSIP.Hide()
            MessageBox.Show(ex.ToString)
        End Try
        End Sub

    ''' <summary>
    ''' Fills BasePSIP's header boxes and its grid with the pests recorded for the inspection
    ''' selected in this form's grid.
    ''' </summary>
    Sub irBasePlagas()
        BasePSIP.TextBoxPro.Text = Predios.TextBoxNomPro.Text
        BasePSIP.TextBoxPre.Text = Predios.DataGrid1.Item(Predios.DataGrid1.CurrentRowIndex, 1)
        BasePSIP.TextBoxCul.Text = BasePS.DataGrid1.Item(BasePS.DataGrid1.CurrentRowIndex, 1)
        Dim adapter5 As New SqlCeDataAdapter
        Dim connection5 As New SqlCeConnection
        Dim command5 As New SqlCeCommand
        Dim dtset5 As New DataSet
        connection5.ConnectionString = Login.coneccion1
        command5.Connection = connection5
        adapter5.SelectCommand = command5
        ' The sequence is appended to the SQL text rather than passed as a parameter; Val takes
        ' the leading number of the cell text, so "12" gives 12 and text without a leading digit
        ' gives 0.
        command5.CommandText = "SELECT SECUENCIAL AS [Nº], NOMBRE_PLAGA AS Plaga FROM PREDIO_PILOTO_SUPERVISON_DETA WHERE CODI_SEDE_SED=@Sede AND CODI_PROD_PRO=@Productor AND CODI_PRED_PRE=@Predio AND NUME_REGI_PRE=@Registro AND CODI_SECU_SEC=" + Val(Me.DataGrid1.Item(DataGrid1.CurrentRowIndex, 0).ToString).ToString
        ' Substring(0, 3) throws when the sede text is shorter than three characters;
        ' ButtonPlaga_Click catches it.
        command5.Parameters.Add(New SqlCeParameter("@Sede", Login.ComboBoxSede.Text.Substring(0, 3)))
        command5.Parameters.Add(New SqlCeParameter("@Productor", Predios.TextBoxCodPro.Text))
        command5.Parameters.Add(New SqlCeParameter("@Predio", Convert.ToString(Predios.DataGrid1.Item(Predios.DataGrid1.CurrentRowIndex, 0))))
        command5.Parameters.Add(New SqlCeParameter("@Registro", Convert.ToString(BasePS.DataGrid1.Item(BasePS.DataGrid1.CurrentRowIndex, 0))))
        dtset5.Tables.Clear()
        ' Only the first 20 matching rows are loaded, and the table is named so that the style's
        ' MappingName below matches it.
        adapter5.Fill(dtset5, 0, 20, "PREDIO_PILOTO_SUPERVISON_DETA")
        BasePSIP.DataGrid1.DataSource = dtset5.Tables(0)
        Dim tablestyle As New DataGridTableStyle
        tablestyle.MappingName = "PREDIO_PILOTO_SUPERVISON_DETA"
        BasePSIP.DataGrid1.TableStyles.Clear()
        BasePSIP.DataGrid1.TableStyles.Add(tablestyle)
        ' The column names come from the aliases in the SELECT; renaming either alias breaks these
        ' lookups.
        BasePSIP.DataGrid1.TableStyles("PREDIO_PILOTO_SUPERVISON_DETA").GridColumnStyles.Item("Nº").Width = 17
        BasePSIP.DataGrid1.TableStyles("PREDIO_PILOTO_SUPERVISON_DETA").GridColumnStyles.Item("Plaga").Width = 200
    End Sub

    ''' <summary>
    ''' Opens the selected inspection for editing: CargarPSI resets PSInsp and loads the phenology
    ''' list, then the stored record overwrites the fields.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        CargarPSI()
        Try
            connection.ConnectionString = Login.coneccion1
            command.Connection = connection
            adapter.SelectCommand = command
            command.CommandText = "SELECT * FROM PREDIO_PILOTO_SUPERVISION WHERE NUME_REGI_PRE=@Registro AND CODI_SEDE_SED=@Sede AND CODI_PROD_PRO=@Productor AND CODI_PRED_PRE=@Predio AND CODI_SECU_SEC=@Secuencia"
            command.Parameters.Clear()
            command.Parameters.Add(New SqlCeParameter("@Registro", BasePS.DataGrid1.Item(BasePS.DataGrid1.CurrentRowIndex, 0).ToString))
            command.Parameters.Add(New SqlCeParameter("@Sede", Login.ComboBoxSede.Text.Substring(0, 3)))
            command.Parameters.Add(New SqlCeParameter("@Productor", Predios.TextBoxCodPro.Text))
            command.Parameters.Add(New SqlCeParameter("@Predio", Predios.DataGrid1.Item(Predios.DataGrid1.CurrentRowIndex, 0).ToString))
            ' The sequence comes from column 0 of this form's current row and, with the four keys
            ' above, picks a single inspection.
            command.Parameters.Add(New SqlCeParameter("@Secuencia", Me.DataGrid1.Item(DataGrid1.CurrentRowIndex, 0).ToString))
            dtset.Tables.Clear()
            adapter.Fill(dtset)
            PSInsp.Show()
            PSInsp.Text = "Registro Inspección E"
            PSInsp.LabelGrabar.Text = "s"
            PSInsp.TextBoxProd.Text = TextBoxPro.Text
            PSInsp.TextBoxPredio.Text = TextBoxPre.Text
            PSInsp.TextBoxCultivo.Text = TextBoxCul.Text
            ' If no row matched, Rows(0) throws; the catch shows the error while PSInsp is already
            ' visible and this form is not hidden.
            PSInsp.DateTimePicker2.Value = dtset.Tables(0).Rows(0).Item(2)
            PSInsp.TextBoxNomRes.Text = dtset.Tables(0).Rows(0).Item(15).ToString
            PSInsp.TextBoxCodRes.Text = dtset.Tables(0).Rows(0).Item(5).ToString
            For i = 0 To PSInsp.ComboBoxFenologia.Items.Count - 1
                ' Matching on a space plus the code finds the code at the end of the item; stored
                ' code 12 matches "... 12" but not "... 112".
                If PSInsp.ComboBoxFenologia.Items(i).ToString.EndsWith(" " + dtset.Tables(0).Rows(0).Item(6).ToString.Trim) Then
                    PSInsp.ComboBoxFenologia.SelectedIndex = i
                    ' Setting i to the count stops the loop after the first match.
                    i = PSInsp.ComboBoxFenologia.Items.Count
                End If
            Next
            For i = 0 To PSInsp.ComboBoxTemp.Items.Count - 1
                ' Exact match against the trimmed stored text; if nothing matches, the list keeps
                ' the -1 set by CargarPSI.
                If PSInsp.ComboBoxTemp.Items(i).ToString.Equals(dtset.Tables(0).Rows(0).Item(7).ToString.Trim) Then
                    PSInsp.ComboBoxTemp.SelectedIndex = i
                    i = PSInsp.ComboBoxTemp.Items.Count
                End If
            Next
            For i = 0 To PSInsp.ComboBoxHumedad.Items.Count - 1
                If PSInsp.ComboBoxHumedad.Items(i).ToString.Equals(dtset.Tables(0).Rows(0).Item(8).ToString.Trim) Then
                    PSInsp.ComboBoxHumedad.SelectedIndex = i
                    i = PSInsp.ComboBoxHumedad.Items.Count
                End If
            Next
            For i = 0 To PSInsp.ComboBoxSuelo.Items.Count - 1
                If PSInsp.ComboBoxSuelo.Items(i).ToString.Equals(dtset.Tables(0).Rows(0).Item(10).ToString.Trim) Then
                    PSInsp.ComboBoxSuelo.SelectedIndex = i
                    i = PSInsp.ComboBoxSuelo.Items.Count
                End If
            Next
            PSInsp.TextBoxClima.Text = dtset.Tables(0).Rows(0).Item(9).ToString.Trim
            PSInsp.TextBoxObs.Text = dtset.Tables(0).Rows(0).Item(11).ToString.Trim
            Me.Hide()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    Sub ms(ByVal mensage As String)
        MessageBox.Show(mensage)
    End Sub

    ''' <summary>
    ''' Deletes the selected inspection, but only a row whose PDA column is 1.
    ''' </summary>
    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim conn As New SqlCeConnection
        Try
            conn.ConnectionString = Login.coneccion1
            Dim cmd As SqlCeCommand = conn.CreateCommand()
            ' The affected-row count is not read, so the success message appears even when no row
            ' matched.
            cmd.CommandText = "DELETE FROM PREDIO_PILOTO_SUPERVISION  WHERE NUME_REGI_PRE=@Param1 AND CODI_SECU_SEC=@Param2 AND CODI_SEDE_SED=@Param13 AND CODI_PROD_PRO=@Param14 AND CODI_PRED_PRE=@Param15 AND PDA=1"
            Dim parmetro As SqlCeParameter = New SqlCeParameter("@Param1", SqlDbType.NVarChar)
            cmd.Parameters.Add(parmetro)
            parmetro = New SqlCeParameter("@Param2", SqlDbType.Decimal)
            cmd.Parameters.Add(parmetro)

            parmetro = New SqlCeParameter("@Param13", SqlDbType.NVarChar)
            cmd.Parameters.Add(parmetro)
            parmetro = New SqlCeParameter("@Param14", SqlDbType.NVarChar)
            cmd.Parameters.Add(parmetro)
            parmetro = New SqlCeParameter("@Param15", SqlDbType.NVarChar)
            cmd.Parameters.Add(parmetro)
            conn.Open()
            ' Parameters are typed and the connection opened before Prepare; values are assigned
            ' afterwards.
            cmd.Prepare()
            cmd.Parameters("@Param1").Value = BasePS.DataGrid1.Item(BasePS.DataGrid1.CurrentRowIndex, 0)
            cmd.Parameters("@Param2").Value = DataGrid1.Item(DataGrid1.CurrentRowIndex, 0)
            cmd.Parameters("@Param13").Value = Login.ComboBoxSede.Text.Substring(0, 3)
            cmd.Parameters("@Param14").Value = Predios.TextBoxCodPro.Text
            cmd.Parameters("@Param15").Value = Predios.DataGrid1.Item(Predios.DataGrid1.CurrentRowIndex, 0)
            cmd.ExecuteNonQuery()
            conn.Close()
            MessageBox.Show("Registro Eliminado...")
        Catch ex As Exception
            conn.Close()
            MessageBox.Show(ex.ToString)
        End Try
        ' Outside the Try, so it runs whether or not the delete succeeded.
        BasePS.irBaseIspeccion()
    End Sub

End Class
