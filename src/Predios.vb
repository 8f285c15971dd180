' Lists a producer's plots and acts on the selected one: creating a new plot, editing or deleting
' one, and opening its crops or notifications. Each handler builds its own SqlCe connection,
' command and adapter from Login.coneccion1 and runs its queries through them. The plot code is
' taken from column 0 of DataGrid1's current row. Results are written straight into the controls
' of EditarPredio, BasePS or BaseNOT, which are then shown while this form is hidden. On an error,
' most handlers show the exception text and leave this form visible.
Imports System.Data.SqlServerCe
Public Class Predios
    ''' <summary>
    ''' Screen scale relative to 96 dpi. It is recomputed on each irPS call and only scales the
    ''' column widths there.
    ''' </summary>
    Private resolucion As SizeF

    Private Sub TextBoxDni_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Productores.Show()
        Me.Hide()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim da As New SqlCeDataAdapter
            Dim db As New SqlCeConnection
            Dim cmd As New SqlCeCommand
            Dim ds As New DataSet

            db.ConnectionString = Login.coneccion1

            cmd.Connection = db
            cmd.CommandText = "SELECT CODI_PRED_PRE FROM PREDIOS_PADRON WHERE PDA = 1 ORDER BY CODI_PRED_PRE DESC"
            da.SelectCommand = cmd

            ' Fill keeps at most one record, starting at record 0. Because the query sorts in
            ' descending order, that record is the highest plot code among rows with PDA = 1.
            da.Fill(ds, 0, 1, "PREDIOS_PADRON")

            ' The next code is the highest one plus one, so 9000000005 gives 9000000006. If no row
            ' has PDA = 1, numbering starts at 9000000001.
            If ds.Tables("PREDIOS_PADRON").Rows.Count > 0 Then
                EditarPredio.TextBoxCodPre.Text = (Val(ds.Tables("PREDIOS_PADRON").Rows(0).Item(0) + 1)).ToString
            Else
                EditarPredio.TextBoxCodPre.Text = "9000000001"
            End If

            'formulario hijo
            EditarPredio.Text = "Nuevo Predio."

            ' The producer's code and name are copied from this form. Every other field is blanked
            ' or reset to its default so nothing is left over from an earlier edit.
            EditarPredio.TextBoxCodigo.Text = TextBoxCodPro.Text
            EditarPredio.TextBoxProductor.Text = TextBoxNomPro.Text
            EditarPredio.TextBoxNombrePredio.Text = ""
            EditarPredio.TextBoxArea.Text = ""
            EditarPredio.RadioButtonRural.Checked = True
            EditarPredio.ComboBoxCondicion.SelectedIndex = 0
            EditarPredio.TextBoxAltitud.Text = ""
            EditarPredio.TextBoxLatitud.Text = ""
            EditarPredio.TextBoxLongitud.Text = ""
            EditarPredio.TextBoxUdepartamento.Text = ""
            EditarPredio.ComboBoxCCPP.Items.Clear()
            EditarPredio.TextBoxUdistrito.Text = ""
            EditarPredio.TextBoxUprovincia.Text = ""
            EditarPredio.RadioButtonPpersonales.Checked = True
            EditarPredio.TextBoxAmaterno.Text = ""
            EditarPredio.TextBoxApaterno.Text = ""
            EditarPredio.TextBoxNombres.Text = ""

            EditarPredio.TextBoxDireccion.Text = ""

            ' Any error while clearing the location combos is ignored, so the new-plot form still
            ' opens.
            Try
                EditarPredio.ComboBoxProvincia.Items.Clear()
                EditarPredio.ComboBoxDistrito.Items.Clear()
                EditarPredio.ComboBoxDepartamento.SelectedIndex = -1
            Catch ex As Exception
            End Try

            ' This is reached only if the code query succeeded. Otherwise the catch below shows
            ' the error and this form stays visible.
            EditarPredio.Show()
            Me.Hide()

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub
    Public Sub irPS()
        ' At 192 dpi both factors are 2, so the "Nº" column below becomes 17 × 2 = 34 wide.
        resolucion = New SizeF(CurrentAutoScaleDimensions.Width / 96, CurrentAutoScaleDimensions.Height / 96)
        BasePS.TextBoxPro.Text = TextBoxNomPro.Text
        ' Column 1 of the selected row is the plot name and column 2 is its area. Column 0, the
        ' code, is bound as @pred below.
        BasePS.TextBoxPre.Text = DataGrid1(DataGrid1.CurrentRowIndex, 1)
        BasePS.TextBoxArea.Text = DataGrid1(DataGrid1.CurrentRowIndex, 2)

        Dim da As New SqlCeDataAdapter
        Dim db As New SqlCeConnection
        Dim cmd As New SqlCeCommand
        Dim ds As New DataSet
        db.ConnectionString = Login.coneccion1
        cmd.Connection = db
        cmd.CommandText = "SELECT P.NUME_REGI_PRE AS [Nº], C.NOMB_CIEN_CUL+'-'+C.NOMB_COMU_PAI AS [Cultivo Inspeccionado], " & _
                            " P.AREA_SEMB_PRE as Area, P.ESTA_PRIO_CUL AS Piloto, P.CODI_CULT_INT AS CC, P.PERFIL_FEN AS F FROM PREDIO_PILOTO_CULTIVO AS P, CATALOGO_CULTIVO1 AS C " & _
                            "WHERE P.CODI_CULT_INT=C.CODI_CULT_INT AND CODI_PROD_PRO=@prod AND CODI_PRED_PRE=@pred ORDER BY ESTA_PRIO_CUL"
        ' The producer code is trimmed here, while irNOT passes it as typed.
        cmd.Parameters.Add(New SqlCeParameter("@prod", TextBoxCodPro.Text.Trim))
        cmd.Parameters.Add(New SqlCeParameter("@pred", DataGrid1(DataGrid1.CurrentRowIndex, 0)))
        da.SelectCommand = cmd
        ' At most the first 10 records of the result are loaded into a table named
        ' PREDIO_PILOTO_CULTIVO.
        da.Fill(ds, 0, 10, "PREDIO_PILOTO_CULTIVO")
        BasePS.DataGrid1.DataSource = ds.Tables(0)

        Dim tablestyle As New DataGridTableStyle
        ' The mapping name must equal the table name given to Fill, or the style does not apply.
        ' The width lookups below use the SELECT aliases, so renaming an alias means changing the
        ' matching lookup.
        tablestyle.MappingName = "PREDIO_PILOTO_CULTIVO"

        BasePS.DataGrid1.TableStyles.Clear()
        BasePS.DataGrid1.TableStyles.Add(tablestyle)
        BasePS.DataGrid1.TableStyles("PREDIO_PILOTO_CULTIVO").GridColumnStyles("Nº").Width = 17 * resolucion.Width
        BasePS.DataGrid1.TableStyles("PREDIO_PILOTO_CULTIVO").GridColumnStyles("Cultivo Inspeccionado").Width = 175 * resolucion.Width
        BasePS.DataGrid1.TableStyles("PREDIO_PILOTO_CULTIVO").GridColumnStyles("Area").Width = 40 * resolucion.Width
        ' Piloto, CC and F are shrunk to one scaled unit, which keeps them in the bound table
        ' while they are practically invisible.
        BasePS.DataGrid1.TableStyles("PREDIO_PILOTO_CULTIVO").GridColumnStyles("Piloto").Width = 1 * resolucion.Width
        BasePS.DataGrid1.TableStyles("PREDIO_PILOTO_CULTIVO").GridColumnStyles("CC").Width = 1 * resolucion.Width
        BasePS.DataGrid1.TableStyles("PREDIO_PILOTO_CULTIVO").GridColumnStyles("F").Width = 1 * resolucion.Width
        BasePS.Show()
    End Sub

    Public Sub irNOT()
        BaseNOT.TextBoxPro.Text = TextBoxNomPro.Text
        BaseNOT.TextBoxPre.Text = DataGrid1(DataGrid1.CurrentRowIndex, 1)
        BaseNOT.TextBoxArea_predio.Text = DataGrid1(DataGrid1.CurrentRowIndex, 2)

        Dim da As New SqlCeDataAdapter
        Dim db As New SqlCeConnection
        Dim cmd As New SqlCeCommand
        Dim ds As New DataSet
        db.ConnectionString = Login.coneccion1
        cmd.Connection = db
        cmd.CommandText = "SELECT NUME_REGI_DEN AS [Nº], FECH_NOTI_DEN AS [Fecha Not.] FROM OCURRENCIA_VIGFIT " & _
                            "WHERE CODI_SEDE_SED=@sede" & _
                            " AND CODI_PROD_PRO=@prod" & _
                              " AND CODI_PRED_PRE=@pred"
        ' The site is the first three characters of the sede combo in the login form. A shorter
        ' text makes Substring throw, which reaches the catch in ButtonModulo_Click.
        cmd.Parameters.Add(New SqlCeParameter("@sede", Login.ComboBoxSede.Text.Substring(0, 3)))
        cmd.Parameters.Add(New SqlCeParameter("@prod", TextBoxCodPro.Text))
        cmd.Parameters.Add(New SqlCeParameter("@pred", DataGrid1(DataGrid1.CurrentRowIndex, 0)))
        da.SelectCommand = cmd
        da.Fill(ds, 0, 10, "OCURRENCIA_VIGFIT")
        BaseNOT.DataGrid1.DataSource = ds.Tables(0)

        Dim tablestyle As New DataGridTableStyle
        tablestyle.MappingName = "OCURRENCIA_VIGFIT"

        BaseNOT.DataGrid1.TableStyles.Clear()
        BaseNOT.DataGrid1.TableStyles.Add(tablestyle)
        ' Unlike irPS, these widths are fixed and not scaled by resolucion.
        BaseNOT.DataGrid1.TableStyles("OCURRENCIA_VIGFIT").GridColumnStyles("Nº").Width = 22
        BaseNOT.DataGrid1.TableStyles("OCURRENCIA_VIGFIT").GridColumnStyles("Fecha Not.").Width = 200
        BaseNOT.Show()
    End Sub

    Public Sub irOcurrencias()

    End Sub

    Private Sub ButtonModulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonModulo.Click
        Try
            ' The button's current caption picks the destination. A caption matching no case opens
            ' nothing, yet this form is still hidden.
            Select Case ButtonModulo.Text
                Case "Cultivos"
                    irPS()
                Case "Notificaciones"
                    irNOT()
                Case "Transacciones"
                    Transacciones.Show()

            End Select
            ' This is skipped when a case throws. The exception text is shown and this form stays
            ' visible.
            Me.Hide()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)

        End Try
    End Sub


    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Productores.Show()
        Me.Hide()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ' EditarPredio is shown as it is, keeping whatever values the last new or edit action left
        ' in it.
        EditarPredio.Show()
        Me.Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Dim da As New SqlCeDataAdapter
            Dim db As New SqlCeConnection
            Dim cmd As New SqlCeCommand
            Dim ds As New DataSet

            EditarPredio.TextBoxCodigo.Text = DataGrid1(DataGrid1.CurrentRowIndex, 0)

            db.ConnectionString = Login.coneccion1

            cmd.Connection = db
            ' The fields below are read by position (1, 5, 6, 12–16, 19, 26, 29, 35), so they
            ' depend on the column order of PREDIOS_PADRON. If no row matches, Rows(0) throws, the
            ' outer catch shows the error and the editor is not opened.
            cmd.CommandText = "SELECT * FROM PREDIOS_PADRON WHERE CODI_PRED_PRE=@pred"
            cmd.Parameters.Add(New SqlCeParameter("@pred", DataGrid1(DataGrid1.CurrentRowIndex, 0)))
            da.SelectCommand = cmd
            da.Fill(ds)

            'formulario hijo
            EditarPredio.Text = "Editar Predio."
            EditarPredio.TextBoxCodigo.Text = TextBoxCodPro.Text
            EditarPredio.TextBoxProductor.Text = TextBoxNomPro.Text
            ' The plot code read here is reused as @codpre for the location queries below.
            EditarPredio.TextBoxCodPre.Text = ds.Tables(0).Rows(0).Item(1).ToString
            EditarPredio.TextBoxNombrePredio.Text = ds.Tables(0).Rows(0).Item(5).ToString
            EditarPredio.TextBoxArea.Text = ds.Tables(0).Rows(0).Item(6).ToString
            EditarPredio.RadioButtonRural.Checked = True
            EditarPredio.ComboBoxCondicion.SelectedIndex = 0
            EditarPredio.TextBoxAltitud.Text = ds.Tables(0).Rows(0).Item(14).ToString
            EditarPredio.TextBoxLatitud.Text = ds.Tables(0).Rows(0).Item(12).ToString
            EditarPredio.TextBoxLongitud.Text = ds.Tables(0).Rows(0).Item(13).ToString
            EditarPredio.ComboBoxCCPP.Text = ds.Tables(0).Rows(0).Item(35).ToString
            EditarPredio.RadioButtonPpersonales.Checked = True
            Try
                ' Item 15 is split at its first space into paternal and maternal surnames. For
                ' example, "Quispe Mamani Rojas" gives "Quispe" and "Mamani Rojas". Without a
                ' space, IndexOf returns -1, Substring throws, and the whole text is the paternal
                ' surname.
                EditarPredio.TextBoxApaterno.Text = ds.Tables(0).Rows(0).Item(15).ToString.Trim.Substring(0, ds.Tables(0).Rows(0).Item(15).ToString.Trim.IndexOf(" "))
                EditarPredio.TextBoxAmaterno.Text = ds.Tables(0).Rows(0).Item(15).ToString.Trim.Substring(ds.Tables(0).Rows(0).Item(15).ToString.Trim.IndexOf(" ") + 1, ds.Tables(0).Rows(0).Item(15).ToString.Trim.Length - (ds.Tables(0).Rows(0).Item(15).ToString.Trim.IndexOf(" ") + 1))
            Catch ex As Exception

            End Try
            Try
                EditarPredio.TextBoxApaterno.Text = ds.Tables(0).Rows(0).Item(15).ToString.Trim.Substring(0, ds.Tables(0).Rows(0).Item(15).ToString.Trim.IndexOf(" "))
                EditarPredio.TextBoxAmaterno.Text = ds.Tables(0).Rows(0).Item(15).ToString.Trim.Substring(ds.Tables(0).Rows(0).Item(15).ToString.Trim.IndexOf(" ") + 1, ds.Tables(0).Rows(0).Item(15).ToString.Trim.Length - (ds.Tables(0).Rows(0).Item(15).ToString.Trim.IndexOf(" ") + 1))
            Catch ex As Exception
                EditarPredio.TextBoxApaterno.Text = ds.Tables(0).Rows(0).Item(15).ToString.Trim
                EditarPredio.TextBoxAmaterno.Text = ""
            End Try

            EditarPredio.TextBoxNombres.Text = ds.Tables(0).Rows(0).Item(16).ToString

            EditarPredio.TextBoxDireccion.Text = ds.Tables(0).Rows(0).Item(19).ToString
            ' Only the value "S" checks the box. Any other value, including an empty one, clears
            ' it.
            If ds.Tables(0).Rows(0).Item(26).ToString.Trim = "S" Then
                EditarPredio.CheckBoxNombre.Checked = True
            Else
                EditarPredio.CheckBoxNombre.Checked = False
            End If

            ' The condition letter picks the combo entry: P gives 0, A gives 1, O gives 2 and U
            ' gives 3. Any other letter keeps index 0, set earlier.
            If ds.Tables(0).Rows(0).Item(29).ToString.Trim = "P" Then
                EditarPredio.ComboBoxCondicion.SelectedIndex = 0
            ElseIf ds.Tables(0).Rows(0).Item(29).ToString.Trim = "A" Then
                EditarPredio.ComboBoxCondicion.SelectedIndex = 1
            ElseIf ds.Tables(0).Rows(0).Item(29).ToString.Trim = "O" Then
                EditarPredio.ComboBoxCondicion.SelectedIndex = 2
            ElseIf ds.Tables(0).Rows(0).Item(29).ToString.Trim = "U" Then
                EditarPredio.ComboBoxCondicion.SelectedIndex = 3
            End If

            ' This query resolves the plot's own location (the _PRE columns). The next one
            ' resolves the _PRO columns. The fields are cleared first, so if either fails, the
            ' remaining location fields are left empty.
            EditarPredio.TextBoxUdepartamento.Text = ""
            EditarPredio.TextBoxUprovincia.Text = ""
            EditarPredio.TextBoxUdistrito.Text = ""
            EditarPredio.ComboBoxDepartamento.SelectedIndex = -1
            Try
                cmd.CommandText = "SELECT TDEPARTAMENTOS.NOMB_DPTO_DPT, TPROVINCIAS.NOMB_PROV_TPR, TDISTRITOS.NOMB_DIST_TDI FROM TDEPARTAMENTOS, TPROVINCIAS, " & _
                                " TDISTRITOS, PREDIOS_PADRON " & _
                                " WHERE TDEPARTAMENTOS.CODI_DEPA_DPT = TPROVINCIAS.CODI_DEPA_DPT AND TPROVINCIAS.CODI_PROV_TPR = TDISTRITOS.CODI_PROV_TPR AND TDEPARTAMENTOS.CODI_DEPA_DPT = TDISTRITOS.CODI_DEPA_DPT AND " & _
                                " PREDIOS_PADRON.CODI_DEPA_PRE = TDISTRITOS.CODI_DEPA_DPT And PREDIOS_PADRON.CODI_PROV_PRE = TDISTRITOS.CODI_PROV_TPR And PREDIOS_PADRON.CODI_DIST_PRE = TDISTRITOS.CODI_DIST_TDI And " & _
                                " PREDIOS_PADRON.CODI_PRED_PRE=@codpre"
                ' The adapter's SelectCommand is the same cmd, so the @pred parameter from the
                ' first query must be removed before @codpre is added.
                cmd.Parameters.Clear()
                cmd.Parameters.Add(New SqlCeParameter("@codpre", EditarPredio.TextBoxCodPre.Text))
                ' Without clearing, Fill would write into the existing default table that still
                ' holds the plot row, and Tables(0).Rows(0) would not be the location row.
                ds.Tables.Clear()
                da.Fill(ds)

                EditarPredio.TextBoxUdepartamento.Text = ds.Tables(0).Rows(0).Item(0).ToString
                EditarPredio.TextBoxUprovincia.Text = ds.Tables(0).Rows(0).Item(1).ToString
                EditarPredio.TextBoxUdistrito.Text = ds.Tables(0).Rows(0).Item(2).ToString

                ' The parameter from the previous query is kept. Only the join changes, from the
                ' _PRE code columns to the _PRO ones.
                cmd.CommandText = "SELECT TDEPARTAMENTOS.NOMB_DPTO_DPT, TPROVINCIAS.NOMB_PROV_TPR, TDISTRITOS.NOMB_DIST_TDI FROM TDEPARTAMENTOS, TPROVINCIAS, " & _
                                 " TDISTRITOS, PREDIOS_PADRON " & _
                                 " WHERE TDEPARTAMENTOS.CODI_DEPA_DPT = TPROVINCIAS.CODI_DEPA_DPT AND TPROVINCIAS.CODI_PROV_TPR = TDISTRITOS.CODI_PROV_TPR AND TDEPARTAMENTOS.CODI_DEPA_DPT = TDISTRITOS.CODI_DEPA_DPT AND " & _
                                 " PREDIOS_PADRON.CODI_DEPA_PRO = TDISTRITOS.CODI_DEPA_DPT And PREDIOS_PADRON.CODI_PROV_PRO = TDISTRITOS.CODI_PROV_TPR And PREDIOS_PADRON.CODI_DIST_PRO = TDISTRITOS.CODI_DIST_TDI And " & _
                                 " PREDIOS_PADRON.CODI_PRED_PRE=@codpre"
                ds.Tables.Clear()
                da.Fill(ds)

                ' The names are assigned as combo text rather than by selecting items.
                EditarPredio.ComboBoxDepartamento.Text = ds.Tables(0).Rows(0).Item(0).ToString
                EditarPredio.ComboBoxProvincia.Text = ds.Tables(0).Rows(0).Item(1).ToString
                EditarPredio.ComboBoxDistrito.Text = ds.Tables(0).Rows(0).Item(2).ToString
            Catch ex As Exception

            End Try
            EditarPredio.Show()
            Me.Hide()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim db As New SqlCeConnection
        Try
            Dim da As New SqlCeDataAdapter
            Dim cmd As New SqlCeCommand
            Dim ds As New DataSet
            db.ConnectionString = Login.coneccion1
            cmd.Connection = db
            ' Plots with rows in ANIMALES_PADRON are refused. This check runs before the
            ' confirmation prompt, but it is only acted on after OK.
            cmd.CommandText = "SELECT CODI_PRED_PRE FROM ANIMALES_PADRON WHERE CODI_PRED_PRE=@pred"
            cmd.Parameters.Add(New SqlCeParameter("@pred", DataGrid1(DataGrid1.CurrentRowIndex, 0)))
            da.SelectCommand = cmd
            da.Fill(ds)

            If MessageBox.Show("Se eliminará permanentemente el registro seleccionado...  " + ControlChars.NewLine + "¿DESEA CONTINUAR?", "?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.OK Then

                If ds.Tables(0).Rows.Count <= 0 Then
                    ' Only rows with PDA = 1 are deleted. A plot with another PDA value matches
                    ' nothing, so zero rows are affected and the server message is shown.
                    cmd.CommandText = "DELETE FROM PREDIOS_PADRON WHERE CODI_PRED_PRE=@pred AND PDA=1"
                    ' Fill opens and closes the connection by itself, but ExecuteNonQuery needs it
                    ' opened explicitly. It is closed again right after.
                    db.Open()
                    If cmd.ExecuteNonQuery() = 0 Then
                        MessageBox.Show("No se puede eliminar el Predio porque esta registrado en el servidor de ELLADEX...")
                    End If
                    db.Close()

                Else
                    MessageBox.Show("No se puede eliminar el Predio porque tiene Animales registrados...")
                End If

            End If

        Catch ex As Exception
            db.Close()
            MessageBox.Show(ex.ToString)
        End Try
        ' The list is reloaded whatever the outcome.
        Productores.IrPredios()

    End Sub

End Class
