' Lists the crops of the property selected in the Predios form and sends the user to the forms
' that add, edit or inspect a crop. Button1_Click clears the shared PrediosCultivo form for a new
' record, and Button2_Click loads the selected crop row into it. ButtonInspeccion_Click opens
' BasePSI with the crop's supervision list, and Button3_Click_1 deletes the crop and then calls
' Predios.irPS. Every query uses the producer code in Predios.TextBoxCodPro, the property code in
' column 0 of the current Predios.DataGrid1 row and the register number in column 0 of this form's
' current DataGrid1 row, so Predios must still hold its selected row while this form is open.
Imports System.Data.Sql
Imports System.Data.SqlServerCe
Public Class BasePS

    ''' <summary>
    ''' Goes back to Predios and only hides this form, so its grid and selection are still there
    ''' when it is shown again.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Predios.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Sets up PrediosCultivo for a new crop. The title ends in "N" here and in "E" in
    ''' Button2_Click, while LabelGrabar is "s" in both. Every field is reset because the same form
    ''' instance keeps the values of the last edit. Exceptions are swallowed, so a failure leaves
    ''' this form visible and shows no message.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            PrediosCultivo.LabelGrabar.Text = "s"
            PrediosCultivo.Text = "Registro Cultivo N"
            PrediosCultivo.TextBoxCodCul.Text = ""
            ' SelectedIndex -1 only clears the selection. Cultivar items loaded by an earlier edit
            ' stay in the lists.
            PrediosCultivo.ComboBoxCultivar.SelectedIndex = -1
            PrediosCultivo.ComboBoxNivel.SelectedIndex = -1
            PrediosCultivo.TextBoxArea.Text = ""
            PrediosCultivo.TextBoxObs.Text = ""
            PrediosCultivo.TextBoxNomCul.Text = ""
            PrediosCultivo.TextBoxCodCulAnt.Text = ""
            PrediosCultivo.ComboBoxCultivarAnte.SelectedIndex = -1
            PrediosCultivo.TextBoxCodCulCir1.Text = ""
            PrediosCultivo.ComboBoxCultivarCir1.SelectedIndex = -1
            PrediosCultivo.TextBoxCodCulCir2.Text = ""
            PrediosCultivo.ComboBoxCultivarCir2.SelectedIndex = -1
            PrediosCultivo.TextBoxCAaño.Text = ""
            PrediosCultivo.TextBoxCAperiodo.Text = ""
            PrediosCultivo.TextBoxCAobs.Text = ""
            PrediosCultivo.TextBoxFenCul.Text = ""
            PrediosCultivo.TextBoxArea1.Text = ""
            PrediosCultivo.TextBoxArea2.Text = ""
            PrediosCultivo.ComboBoxExplot.SelectedIndex = -1
            PrediosCultivo.TextBoxCulAnt.Text = ""
            PrediosCultivo.TextBoxCulCir1.Text = ""
            PrediosCultivo.TextBoxCulCir2.Text = ""
            PrediosCultivo.Show()
            Me.Hide()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' CurrentRowIndex is -1 when no crop row is selected. BasePSI is shown before it is filled, so
    ''' the catch hides it again and shows the full exception text.
    ''' </summary>
    Private Sub ButtonInspeccion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInspeccion.Click
        Try
            If DataGrid1.CurrentRowIndex <> -1 Then
                BasePSI.Show()
                irBaseIspeccion()
                Me.Hide()
            Else
                MessageBox.Show("Seleccione un Cultivo...")
            End If
        Catch ex As Exception
            BasePSI.Hide()
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the producer name and the display names of the property and crop (column 1 of each
    ''' grid) into BasePSI, then loads up to 20 supervision rows for the crop. The caller checks
    ''' that this grid has a current row. The Predios grid row is assumed to be valid.
    ''' </summary>
    Sub irBaseIspeccion()
        BasePSI.TextBoxPro.Text = Predios.TextBoxNomPro.Text
        BasePSI.TextBoxPre.Text = Predios.DataGrid1(Predios.DataGrid1.CurrentRowIndex, 1)
        BasePSI.TextBoxCul.Text = DataGrid1(DataGrid1.CurrentRowIndex, 1)
        Dim sqlda As New SqlCeDataAdapter
        Dim sqlcn As SqlCeConnection = New SqlCeConnection
        Dim sqlcmd As New SqlCeCommand
        Dim ds As New DataSet
        ' Nothing opens the connection here. Fill opens and closes it because it is closed when
        ' the call starts.
        sqlcn.ConnectionString = Login.coneccion1
        sqlcmd.Connection = sqlcn
        sqlda.SelectCommand = sqlcmd

        sqlcmd.CommandText = "SELECT " & _
                             "CODI_SECU_SEC AS [Nº], " & _
                             "FECH_SUPE_SUP AS Fecha, " & _
                             "NOMBRE_RESPONSABLE as Ejecutor " & _
                             "FROM PREDIO_PILOTO_SUPERVISION WHERE " & _
                             "NUME_REGI_PRE=@regi " & _
                             "AND CODI_SEDE_SED=@sede " & _
                             "AND CODI_PROD_PRO=@prod " & _
                             "AND CODI_PRED_PRE=@pred"
        sqlcmd.Parameters.AddWithValue("@regi", Convert.ToString(DataGrid1(DataGrid1.CurrentRowIndex, 0)))
        ' The sede is the first three characters of the Login combo text. A shorter text makes
        ' Substring throw, and the caller catches and shows that error.
        sqlcmd.Parameters.AddWithValue("@sede", Login.ComboBoxSede.Text.Substring(0, 3))
        sqlcmd.Parameters.AddWithValue("@prod", Predios.TextBoxCodPro.Text)
        sqlcmd.Parameters.AddWithValue("@pred", Convert.ToString(Predios.DataGrid1(Predios.DataGrid1.CurrentRowIndex, 0)))
        ds.Tables.Clear()
        ' Start record 0 and max 20, so only the first 20 matching rows reach the grid. Naming the
        ' table PREDIO_PILOTO_SUPERVISION lets the table style below map onto it.
        sqlda.Fill(ds, 0, 20, "PREDIO_PILOTO_SUPERVISION")
        BasePSI.DataGrid1.DataSource = ds.Tables(0)

        ' The widths below look up column styles by the SQL aliases Nº, Fecha and Ejecutor. This
        ' MappingName and those aliases must stay in step with the query.
        Dim tablestyle As New DataGridTableStyle()
        tablestyle.MappingName = "PREDIO_PILOTO_SUPERVISION"
        ' Clearing first leaves only one style for this mapping name when the user opens
        ' inspections again.
        BasePSI.DataGrid1.TableStyles.Clear()
        BasePSI.DataGrid1.TableStyles.Add(tablestyle)
        BasePSI.DataGrid1.TableStyles("PREDIO_PILOTO_SUPERVISION").GridColumnStyles("Nº").Width = 17
        BasePSI.DataGrid1.TableStyles("PREDIO_PILOTO_SUPERVISION").GridColumnStyles("Fecha").Width = 40
        BasePSI.DataGrid1.TableStyles("PREDIO_PILOTO_SUPERVISION").GridColumnStyles("Ejecutor").Width = 170
    End Sub

    ''' <summary>
    ''' Loads the selected crop into PrediosCultivo for editing. There is no Try, so a missing row
    ''' (Rows(0)) or a failed query raises an unhandled error.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If DataGrid1.CurrentRowIndex = -1 Then
            MessageBox.Show("Seleccione un Cultivo...")
            Exit Sub
        End If
        Dim sqlda As New SqlCeDataAdapter
        Dim sqlcn As SqlCeConnection = New SqlCeConnection
        Dim sqlcmd As New SqlCeCommand
        Dim ds As New DataSet
        Dim dsIp As New DataSet
        sqlcn.ConnectionString = Login.coneccion1
        sqlcmd.Connection = sqlcn

        ' SELECT * is read by column position, so the fields depend on the table's column order.
        ' Item 1 is the crop code and item 2 its cultivar code. Items 11/12, 13/14 and 15/16 are
        ' the crop/cultivar pairs for the previous crop and the two Cir fields.
        sqlcmd.CommandText = "SELECT * FROM PREDIO_PILOTO_CULTIVO WHERE " & _
                             "CODI_PROD_PRO=@prod " & _
                             "AND CODI_PRED_PRE=@pred " & _
                             "AND NUME_REGI_PRE=@regi"
        sqlcmd.Parameters.AddWithValue("@prod", Predios.TextBoxCodPro.Text.Trim)
        sqlcmd.Parameters.AddWithValue("@pred", Convert.ToString(Predios.DataGrid1(Predios.DataGrid1.CurrentRowIndex, 0)))
        sqlcmd.Parameters.AddWithValue("@regi", Convert.ToString(DataGrid1(DataGrid1.CurrentRowIndex, 0)))

        sqlda.SelectCommand = sqlcmd
        sqlda.Fill(ds)

        PrediosCultivo.LabelGrabar.Text = "s"
        PrediosCultivo.Text = "Registro Cultivo E"
        ' A direct Object-to-String assignment throws on DBNull. The ToString reads further down
        ' turn DBNull into "" instead.
        PrediosCultivo.TextBoxCodCul.Text = ds.Tables(0).Rows(0).Item(1)

        ' Cultivars are filtered by the crop code from item 1, and entries with blank common names
        ' are left out.
        sqlcmd.CommandText = "SELECT NOMB_COMU_CUV, CODI_CULV_CUL " & _
                             "FROM CATALOGO_CULTIVAR " & _
                             "WHERE CODI_CULT_INT=@cult " & _
                             "AND NOMB_COMU_CUV<>'' " & _
                             "ORDER BY NOMB_COMU_CUV"
        ' The same command is reused for each lookup, so the old parameter is removed before @cult
        ' is added again.
        sqlcmd.Parameters.Clear()
        sqlcmd.Parameters.AddWithValue("@cult", Convert.ToString(ds.Tables(0).Rows(0).Item(1)))
        ' Fill with no table name adds rows to an existing default table. Clearing the tables
        ' makes Tables(0) hold only this lookup's rows.
        dsIp.Tables.Clear()
        sqlda.Fill(dsIp)
        PrediosCultivo.ComboBoxCultivar.Items.Clear()
        ' The blank first item lets the combo show "no cultivar". Because it ends with a space, an
        ' empty stored code selects this entry.
        PrediosCultivo.ComboBoxCultivar.Items.Add("                                                 ")
        Dim R As Integer
        For R = 0 To dsIp.Tables(0).Rows.Count - 1
            ' Each item is name, padding, then code. Selection relies on the code being at the end
            ' of the text, after a space.
            PrediosCultivo.ComboBoxCultivar.Items.Add(dsIp.Tables(0).Rows(R).Item(0).ToString & "                                                 " & dsIp.Tables(0).Rows(R).Item(1).ToString.Trim)
        Next
        ' Setting R to Count ends the loop after the first match. The leading space guards the
        ' suffix. For example, stored code 12 looks for " 12", which an item ending "...  112"
        ' does not end with. An empty stored code looks for " ", which only the blank first item
        ' ends with, so index 0 is selected.
        For R = 0 To PrediosCultivo.ComboBoxCultivar.Items.Count - 1
            If PrediosCultivo.ComboBoxCultivar.Items.Item(R).ToString.EndsWith(" " & ds.Tables(0).Rows(0).Item(2).ToString.Trim) Then
                PrediosCultivo.ComboBoxCultivar.SelectedIndex = R
                R = PrediosCultivo.ComboBoxCultivar.Items.Count
            End If
        Next

        ' These Item reads have no ToString, so a DBNull in columns 3, 5, 7 or 11 throws here.
        PrediosCultivo.TextBoxArea.Text = ds.Tables(0).Rows(0).Item(3)
        PrediosCultivo.TextBoxObs.Text = ds.Tables(0).Rows(0).Item(5)
        PrediosCultivo.TextBoxNomCul.Text = ds.Tables(0).Rows(0).Item(7)
        PrediosCultivo.TextBoxCodCulAnt.Text = ds.Tables(0).Rows(0).Item(11)

        ' Same lookup for the previous crop: the crop code comes from item 11 and the cultivar to
        ' select from item 12.
        sqlcmd.CommandText = "SELECT NOMB_COMU_CUV, CODI_CULV_CUL " & _
                             "FROM CATALOGO_CULTIVAR " & _
                             "WHERE CODI_CULT_INT=@cult " & _
                             "AND NOMB_COMU_CUV<>'' " & _
                             "ORDER BY NOMB_COMU_CUV"
        sqlcmd.Parameters.Clear()
        sqlcmd.Parameters.AddWithValue("@cult", Convert.ToString(ds.Tables(0).Rows(0).Item(11)))
        dsIp.Tables.Clear()
        sqlda.Fill(dsIp)
        PrediosCultivo.ComboBoxCultivarAnte.Items.Clear()
        PrediosCultivo.ComboBoxCultivarAnte.Items.Add("                                                 ")
        For R = 0 To dsIp.Tables(0).Rows.Count - 1
            PrediosCultivo.ComboBoxCultivarAnte.Items.Add(dsIp.Tables(0).Rows(R).Item(0).ToString & "                                                 " & dsIp.Tables(0).Rows(R).Item(1).ToString.Trim)
        Next
        For R = 0 To PrediosCultivo.ComboBoxCultivarAnte.Items.Count - 1
            If PrediosCultivo.ComboBoxCultivarAnte.Items.Item(R).ToString.EndsWith(" " & ds.Tables(0).Rows(0).Item(12).ToString.Trim) Then
                PrediosCultivo.ComboBoxCultivarAnte.SelectedIndex = R
                R = PrediosCultivo.ComboBoxCultivarAnte.Items.Count
            End If
        Next

        ' First Cir pair: the crop code comes from item 13 and its cultivar from item 14.
        PrediosCultivo.TextBoxCodCulCir1.Text = ds.Tables(0).Rows(0).Item(13)

        sqlcmd.CommandText = "SELECT NOMB_COMU_CUV, CODI_CULV_CUL " & _
                             "FROM CATALOGO_CULTIVAR " & _
                             "WHERE CODI_CULT_INT=@cult " & _
                             "AND NOMB_COMU_CUV<>'' " & _
                             "ORDER BY NOMB_COMU_CUV"
        sqlcmd.Parameters.Clear()
        sqlcmd.Parameters.AddWithValue("@cult", Convert.ToString(ds.Tables(0).Rows(0).Item(13)))
        dsIp.Tables.Clear()
        sqlda.Fill(dsIp)
        PrediosCultivo.ComboBoxCultivarCir1.Items.Clear()
        PrediosCultivo.ComboBoxCultivarCir1.Items.Add("                                                 ")
        For R = 0 To dsIp.Tables(0).Rows.Count - 1
            PrediosCultivo.ComboBoxCultivarCir1.Items.Add(dsIp.Tables(0).Rows(R).Item(0).ToString & "                                                 " & dsIp.Tables(0).Rows(R).Item(1).ToString.Trim)
        Next
        For R = 0 To PrediosCultivo.ComboBoxCultivarCir1.Items.Count - 1
            If PrediosCultivo.ComboBoxCultivarCir1.Items.Item(R).ToString.EndsWith(" " & ds.Tables(0).Rows(0).Item(14).ToString.Trim) Then
                PrediosCultivo.ComboBoxCultivarCir1.SelectedIndex = R
                R = PrediosCultivo.ComboBoxCultivarCir1.Items.Count
            End If
        Next

        ' Second Cir pair: the crop code comes from item 15 and its cultivar from item 16.
        PrediosCultivo.TextBoxCodCulCir2.Text = ds.Tables(0).Rows(0).Item(15)

        sqlcmd.CommandText = "SELECT NOMB_COMU_CUV, CODI_CULV_CUL " & _
                             "FROM CATALOGO_CULTIVAR " & _
                             "WHERE CODI_CULT_INT=@cult " & _
                             "AND NOMB_COMU_CUV<>'' " & _
                             "ORDER BY NOMB_COMU_CUV"
        sqlcmd.Parameters.Clear()
        sqlcmd.Parameters.AddWithValue("@cult", Convert.ToString(ds.Tables(0).Rows(0).Item(15)))
        dsIp.Tables.Clear()
        sqlda.Fill(dsIp)
        PrediosCultivo.ComboBoxCultivarCir2.Items.Clear()
        PrediosCultivo.ComboBoxCultivarCir2.Items.Add("                                                 ")
        For R = 0 To dsIp.Tables(0).Rows.Count - 1
            PrediosCultivo.ComboBoxCultivarCir2.Items.Add(dsIp.Tables(0).Rows(R).Item(0).ToString & "                                                 " & dsIp.Tables(0).Rows(R).Item(1).ToString.Trim)
        Next
        For R = 0 To PrediosCultivo.ComboBoxCultivarCir2.Items.Count - 1
            If PrediosCultivo.ComboBoxCultivarCir2.Items.Item(R).ToString.EndsWith(" " & ds.Tables(0).Rows(0).Item(16).ToString.Trim) Then
                PrediosCultivo.ComboBoxCultivarCir2.SelectedIndex = R
                R = PrediosCultivo.ComboBoxCultivarCir2.Items.Count
            End If
        Next
        ' Only item 18 uses ToString here, so a DBNull in columns 17, 19, 21, 22 or 23 throws.
        PrediosCultivo.TextBoxCAaño.Text = ds.Tables(0).Rows(0).Item(17)
        PrediosCultivo.TextBoxCAperiodo.Text = ds.Tables(0).Rows(0).Item(18).ToString
        PrediosCultivo.TextBoxCAobs.Text = ds.Tables(0).Rows(0).Item(19)
        PrediosCultivo.TextBoxFenCul.Text = ds.Tables(0).Rows(0).Item(21)
        PrediosCultivo.TextBoxArea1.Text = ds.Tables(0).Rows(0).Item(22)
        PrediosCultivo.TextBoxArea2.Text = ds.Tables(0).Rows(0).Item(23)

        ' The level is matched by prefix against item 24. An empty or DBNull value trims to "",
        ' every item starts with "", and the first item is selected.
        For R = 0 To PrediosCultivo.ComboBoxNivel.Items.Count - 1
            If PrediosCultivo.ComboBoxNivel.Items.Item(R).ToString.StartsWith(ds.Tables(0).Rows(0).Item(24).ToString.Trim) Then
                PrediosCultivo.ComboBoxNivel.SelectedIndex = R
                R = PrediosCultivo.ComboBoxNivel.Items.Count
            End If
        Next

        ' The exploitation type is matched by suffix against item 28, with no space guard, and the
        ' first item that matches wins. An empty value selects index 0 in the same way as the
        ' level.
        For R = 0 To PrediosCultivo.ComboBoxExplot.Items.Count - 1
            If PrediosCultivo.ComboBoxExplot.Items.Item(R).ToString.EndsWith(ds.Tables(0).Rows(0).Item(28).ToString.Trim) Then
                PrediosCultivo.ComboBoxExplot.SelectedIndex = R
                R = PrediosCultivo.ComboBoxExplot.Items.Count
            End If
        Next

        ' ToString turns DBNull into "", so these three fields never throw on nulls.
        PrediosCultivo.TextBoxCulCir1.Text = ds.Tables(0).Rows(0).Item(25).ToString
        PrediosCultivo.TextBoxCulCir2.Text = ds.Tables(0).Rows(0).Item(26).ToString
        PrediosCultivo.TextBoxCulAnt.Text = ds.Tables(0).Rows(0).Item(27).ToString

        ' The form is shown only after every field is filled. If any earlier step throws, this
        ' form stays visible.
        PrediosCultivo.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Deletes the PREDIO_PILOTO_CULTIVO row matched by the same producer, property and register
    ''' keys used for loading. With no crop selected, the DataGrid1 indexer throws inside the Try
    ''' and the error is shown.
    ''' </summary>
    Private Sub Button3_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim sqlcn As SqlCeConnection = New SqlCeConnection
        Try
            Dim sqlcmd As New SqlCeCommand

            sqlcn.ConnectionString = Login.coneccion1
            sqlcmd.Connection = sqlcn
            sqlcmd.CommandText = "DELETE FROM PREDIO_PILOTO_CULTIVO WHERE " & _
                                    "CODI_PROD_PRO=@prod " & _
                                    "AND CODI_PRED_PRE=@pred " & _
                                    "AND NUME_REGI_PRE=@regi"
            sqlcmd.Parameters.AddWithValue("@prod", Predios.TextBoxCodPro.Text.Trim)
            sqlcmd.Parameters.AddWithValue("@pred", Convert.ToString(Predios.DataGrid1(Predios.DataGrid1.CurrentRowIndex, 0)))
            sqlcmd.Parameters.AddWithValue("@regi", Convert.ToString(DataGrid1(DataGrid1.CurrentRowIndex, 0)))

            ' ExecuteNonQuery needs an open connection, unlike Fill. The Close in the catch covers
            ' errors raised after Open.
            sqlcn.Open()
            sqlcmd.ExecuteNonQuery()
            sqlcn.Close()

        Catch ex As Exception
            sqlcn.Close()
            MessageBox.Show(ex.ToString)
        End Try
        ' Runs after success and after failure alike, because it sits outside the Try.
        Predios.irPS()
    End Sub
End Class
