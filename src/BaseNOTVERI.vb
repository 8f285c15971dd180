''' <summary>
''' Handles the verification records of the notification chosen in BaseNOT. Its buttons open the
''' shared Verificacion form, either blank for a new record or filled from the row selected in
''' DataGrid1, or delete that row's record, and its menu item returns to BaseNOT. A record is keyed
''' by five values read from other forms' current state: the first three characters of Login's site
''' combo, Predios' producer code and selected grid row, BaseNOT's selected grid row, and this
''' form's selected row. Loading reads the record itself and then looks up names in catalog tables,
''' switching between Login's two connection strings on one command and adapter. Forms are hidden
''' rather than closed, so each move shows the next form and hides this one.
''' </summary>
Public Class BaseNOTVERI

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Returns to BaseNOT. Hiding this form instead of closing it keeps its grid and text boxes as
    ''' they were for when it is shown again.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        BaseNOT.Show()
        Me.Hide()
    End Sub


    ''' <summary>
    ''' Opens Verificacion for a new record. The predio and notification numbers are copied from
    ''' this form, and every other field is cleared or set to today, because the same Verificacion
    ''' form that Button2 fills is shown again and would otherwise still hold the last record
    ''' loaded. Any exception is swallowed silently, and if it comes before Hide this form stays in
    ''' front.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Verificacion.Text = "Registro Verificación N"
            Verificacion.TextBoxPre.Text = Me.TextBoxPredio.Text
            Verificacion.TextBoxNot.Text = Me.TextBoxNotificacion.Text
            ' LabelGrabar gets "s" both here and in Button2. The title's last letter, N here and E
            ' there, is what differs between the two setups.
            Verificacion.LabelGrabar.Text = "s"
            Verificacion.TextBoxCodVeri.Text = ""
            Verificacion.TextBoxVerificador.Text = ""
            Verificacion.DateTimePickerVeri.Value = Date.Now()
            Verificacion.TextBoxDescrip.Text = ""
            Verificacion.ComboBoxMedida.SelectedIndex = -1
            Verificacion.TextBoxCodCultAf.Text = ""
            Verificacion.TextBoxCultAfec.Text = ""
            Verificacion.ComboBoxVariedad.SelectedIndex = -1
            Verificacion.DateTimePickerSiem.Value = Date.Now()
            Verificacion.ComboBoxFen.SelectedIndex = -1
            Verificacion.TextBoxAreaT.Text = ""
            Verificacion.TextBoxAfecA.Text = ""
            Verificacion.TextBoxInf.Text = ""
            Verificacion.TextBoxObser.Text = ""

            Verificacion.RadioButtonVSAN.Checked = False
            Verificacion.RadioButtonVSAS.Checked = False

            Verificacion.TextBoxVSAA.Text = ""
            Verificacion.ComboBoxVSTipo.SelectedIndex = -1
            Verificacion.TextBoxVSObs.Text = ""

            Verificacion.ComboBoxDCMF.SelectedIndex = -1
            Verificacion.DateTimePickerMF.Value = Date.Now
            Verificacion.ComboBoxMedida.SelectedIndex = -1
            Verificacion.TextBoxCDObs.Text = ""
            Verificacion.TextBoxCDcultCir.Text = ""
            Verificacion.TextBoxMedioPlaga.Text = ""
            Verificacion.ComboBoxTecnologia.SelectedIndex = -1
            Verificacion.TextBoxPlaga.Text = ""
            Verificacion.TextBoxCodPla.Text = ""
            Verificacion.ComboBoxOrgano.SelectedIndex = -1
            Verificacion.Show()
            Me.Hide()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Loads the record selected in DataGrid1 into Verificacion for editing. Every read takes row 0
    ''' of a result, so a missing record or a missing catalog entry throws and lands in the outer
    ''' Catch.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try


            Verificacion.Text = "Registro Verificación E"

            ' indice is shared by all four combo searches and is reset to -1 before each one after
            ' the first.
            Dim indice As Integer = -1
            Dim adapter As New SqlServerCe.SqlCeDataAdapter
            Dim conexion As New SqlServerCe.SqlCeConnection
            Dim comando1 As New SqlServerCe.SqlCeCommand
            Dim dsOcuVegVeri As New DataSet
            Dim ds As New DataSet
            Dim i As Integer
            Dim CodFe As String

            ' The connection is never opened here. adapter.Fill opens a closed connection and
            ' closes it again afterwards, which is what lets the connection string be switched
            ' between queries on the same objects.
            conexion.ConnectionString = Login.coneccion1

            comando1.Connection = conexion
            comando1.CommandText = "SELECT * FROM OCURRENCIA_VIGFIT_CULTIVO WHERE CODI_SEDE_SED=@sede AND CODI_PROD_PRO=@prod AND CODI_PRED_PRE=@pred AND NUME_REGI_DEN=@regi AND CORRELATIVO=@corr"
            ' Substring(0, 3) throws if the site text is shorter than three characters.
            comando1.Parameters.Add(New SqlServerCe.SqlCeParameter("@sede", Login.ComboBoxSede.Text.Substring(0, 3)))
            comando1.Parameters.Add(New SqlServerCe.SqlCeParameter("@prod", Predios.TextBoxCodPro.Text))
            comando1.Parameters.Add(New SqlServerCe.SqlCeParameter("@pred", Predios.DataGrid1.Item(Predios.DataGrid1.CurrentRowIndex, 0).ToString))
            comando1.Parameters.Add(New SqlServerCe.SqlCeParameter("@regi", BaseNOT.DataGrid1.Item(BaseNOT.DataGrid1.CurrentRowIndex, 0).ToString))
            comando1.Parameters.Add(New SqlServerCe.SqlCeParameter("@corr", DataGrid1.Item(DataGrid1.CurrentRowIndex, 0).ToString))
            ' The adapter keeps this command object, so later changes to its text, parameters and
            ' connection string apply at each later Fill.
            adapter.SelectCommand = comando1
            adapter.Fill(dsOcuVegVeri)
            ' Verificacion is shown before its fields are filled. If any later lookup throws, the
            ' Catch hides it again and shows the error, and this form stays.
            Verificacion.Show()

            Verificacion.TextBoxPre.Text = Me.TextBoxPredio.Text
            Verificacion.TextBoxNot.Text = Me.TextBoxNotificacion.Text

            Verificacion.LabelGrabar.Text = "s"

            ' Columns are read by position from SELECT *, so every index in this method depends on
            ' the table's column order. Column 14 feeds both this box and the personnel lookup
            ' below.
            Verificacion.TextBoxCodVeri.Text = dsOcuVegVeri.Tables(0).Rows(0).Item(14).ToString


            ' The verifier's name is looked up in the second database.
            conexion.ConnectionString = Login.coneccion2
            comando1.CommandText = "SELECT NOMB_CORT_PER FROM MAESTRO_PERSONALV WHERE CODI_EMPL_PER=@cod"
            comando1.Parameters.Clear()
            comando1.Parameters.Add(New SqlServerCe.SqlCeParameter("@cod", dsOcuVegVeri.Tables(0).Rows(0).Item(14).ToString))
            ' Clearing the tables makes each Fill build a fresh Tables(0). Without it, the new
            ' rows and columns would merge into the previous query's table, and Rows(0) would
            ' still be the old row.
            ds.Tables.Clear()
            adapter.Fill(ds)

            ' The raw item is converted to String implicitly, so a null name throws here.
            Verificacion.TextBoxVerificador.Text = ds.Tables(0).Rows(0).Item(0)


            Verificacion.DateTimePickerVeri.Value = CDate(dsOcuVegVeri.Tables(0).Rows(0).Item(13))

            Verificacion.TextBoxDescrip.Text = dsOcuVegVeri.Tables(0).Rows(0).Item(15).ToString


            ' Combo items end with their code, so EndsWith finds the stored code and the first
            ' match wins. Setting i to Count ends the loop early. An empty stored code matches
            ' every item, so index 0 is selected; with no match indice stays -1 and nothing is
            ' selected.
            For i = 0 To Verificacion.ComboBoxMedida.Items.Count - 1
                If Verificacion.ComboBoxMedida.Items(i).ToString.EndsWith(dsOcuVegVeri.Tables(0).Rows(0).Item(24).ToString.Trim) Then
                    indice = i
                    i = Verificacion.ComboBoxMedida.Items.Count
                End If
            Next

            Verificacion.ComboBoxMedida.SelectedIndex = indice


            Verificacion.TextBoxCodCultAf.Text = dsOcuVegVeri.Tables(0).Rows(0).Item(1).ToString

            'CATALOGO_CULTIVO1()
            conexion.ConnectionString = Login.coneccion1
            comando1.CommandText = "SELECT NOMB_CIEN_CUL, CODI_PERF_FEN FROM CATALOGO_CULTIVO1 WHERE CODI_CULT_INT=@cod"
            comando1.Parameters.Clear()
            comando1.Parameters.Add(New SqlServerCe.SqlCeParameter("@cod", dsOcuVegVeri.Tables(0).Rows(0).Item(1).ToString))
            ds.Tables.Clear()
            adapter.Fill(ds)
            ' The profile code is kept in CodFe because ds is refilled by the variety query before
            ' the phenology query needs it.
            CodFe = ds.Tables(0).Rows(0).Item(1).ToString
            Verificacion.TextBoxCultAfec.Text = ds.Tables(0).Rows(0).Item(0)

            'CATALOGO_CULTIVAR()
            comando1.CommandText = "SELECT NOMB_COMU_CUV, CODI_CULV_CUL FROM CATALOGO_CULTIVAR WHERE CODI_CULT_INT=@cod AND NOMB_COMU_CUV<>'' ORDER BY NOMB_COMU_CUV"
            comando1.Parameters.Clear()
            comando1.Parameters.Add(New SqlServerCe.SqlCeParameter("@cod", dsOcuVegVeri.Tables(0).Rows(0).Item(1).ToString))
            ds.Tables.Clear()
            adapter.Fill(ds)

            Verificacion.ComboBoxVariedad.Items.Clear()
            ' The blank first entry is what an empty variety code selects, since it ends with a
            ' space.
            Verificacion.ComboBoxVariedad.Items.Add("                                                                ")

            For i = 0 To ds.Tables(0).Rows.Count - 1
                ' Each item is the name, 64 spaces, then the code, so the code is always the
                ' item's tail.
                Verificacion.ComboBoxVariedad.Items.Add(ds.Tables(0).Rows(i).Item(0).ToString + "                                                                " + ds.Tables(0).Rows(i).Item(1).ToString)
            Next

            indice = -1
            For i = 0 To Verificacion.ComboBoxVariedad.Items.Count - 1
                ' Searching for a space plus the code stops a short code from matching the end of
                ' a longer one. For example, stored code 7 looks for " 7", and an item ending in
                ' "17" does not end with that.
                If Verificacion.ComboBoxVariedad.Items(i).ToString.EndsWith(" " + dsOcuVegVeri.Tables(0).Rows(0).Item(2).ToString.Trim) Then
                    indice = i
                    i = Verificacion.ComboBoxVariedad.Items.Count
                End If
            Next
            Verificacion.ComboBoxVariedad.SelectedIndex = indice

            'PERFIL_FENOLOGICO_VEGETAL()
            comando1.CommandText = "SELECT DES_NIVE_UNO, CODI_NIVE_UNO FROM PERFIL_FENOLOGICO_VEGETAL WHERE CODI_PERF_FEN=@cod"
            comando1.Parameters.Clear()
            comando1.Parameters.Add(New SqlServerCe.SqlCeParameter("@cod", CodFe))
            ds.Tables.Clear()
            adapter.Fill(ds)

            Verificacion.ComboBoxFen.Items.Clear()
            For i = 0 To ds.Tables(0).Rows.Count - 1
                ' Items have the same layout as varieties, with 40 spaces, and are matched the
                ' same space-prefixed way below. No blank entry is added, so an empty stored code
                ' selects the first item whose own code is empty, or nothing.
                Verificacion.ComboBoxFen.Items.Add(ds.Tables(0).Rows(i).Item(0).ToString + "                                        " + ds.Tables(0).Rows(i).Item(1).ToString)
            Next

            indice = -1
            For i = 0 To Verificacion.ComboBoxFen.Items.Count - 1
                If Verificacion.ComboBoxFen.Items(i).ToString.EndsWith(" " + dsOcuVegVeri.Tables(0).Rows(0).Item(4).ToString.Trim) Then
                    indice = i
                    i = Verificacion.ComboBoxFen.Items.Count
                End If
            Next
            Verificacion.ComboBoxFen.SelectedIndex = indice


            ' CDate on a null column throws and aborts the rest of the fill. Only DateTimePickerMF's
            ' date, below, has its own fallback.
            Verificacion.DateTimePickerSiem.Value = CDate(dsOcuVegVeri.Tables(0).Rows(0).Item(3))
            Verificacion.TextBoxAreaT.Text = dsOcuVegVeri.Tables(0).Rows(0).Item(5).ToString
            Verificacion.TextBoxAfecA.Text = dsOcuVegVeri.Tables(0).Rows(0).Item(6).ToString

            Verificacion.TextBoxInf.Text = dsOcuVegVeri.Tables(0).Rows(0).Item(8).ToString
            Verificacion.TextBoxObser.Text = dsOcuVegVeri.Tables(0).Rows(0).Item(11).ToString

            ' Only "S" checks VSAS. Any other value, including null, checks VSAN, so one of the
            ' pair is always checked after loading.
            If dsOcuVegVeri.Tables(0).Rows(0).Item(16).ToString.Trim = "S" Then
                Verificacion.RadioButtonVSAN.Checked = False
                Verificacion.RadioButtonVSAS.Checked = True
            Else
                Verificacion.RadioButtonVSAN.Checked = True
                Verificacion.RadioButtonVSAS.Checked = False
            End If

            Verificacion.TextBoxVSAA.Text = dsOcuVegVeri.Tables(0).Rows(0).Item(17).ToString

            ' "A" and "P" select positions 0 and 1, so ComboBoxVSTipo's items must stay in that
            ' order. Any other value clears the selection.
            If dsOcuVegVeri.Tables(0).Rows(0).Item(18).ToString.Trim = "A" Then
                Verificacion.ComboBoxVSTipo.SelectedIndex = 0
            ElseIf dsOcuVegVeri.Tables(0).Rows(0).Item(18).ToString.Trim = "P" Then
                Verificacion.ComboBoxVSTipo.SelectedIndex = 1
            Else : Verificacion.ComboBoxVSTipo.SelectedIndex = -1
            End If

            Verificacion.TextBoxVSObs.Text = dsOcuVegVeri.Tables(0).Rows(0).Item(25).ToString


            ' "S" and "N" map to positions 0 and 1 of ComboBoxDCMF, and anything else leaves it
            ' unselected.
            If dsOcuVegVeri.Tables(0).Rows(0).Item(26).ToString.Trim = "S" Then 'DCMF1
                Verificacion.ComboBoxDCMF.SelectedIndex = 0
            ElseIf dsOcuVegVeri.Tables(0).Rows(0).Item(26).ToString.Trim = "N" Then
                Verificacion.ComboBoxDCMF.SelectedIndex = 1
            Else : Verificacion.ComboBoxDCMF.SelectedIndex = -1
            End If

            ' A null or non-date value in column 27 makes CDate throw. This inner Catch falls back
            ' to today, so the remaining fields still load.
            Try 'DCMF2
                Verificacion.DateTimePickerMF.Value = CDate(dsOcuVegVeri.Tables(0).Rows(0).Item(27))
            Catch ex As Exception
                Verificacion.DateTimePickerMF.Value = Date.Now
            End Try

            Verificacion.TextBoxCDObs.Text = dsOcuVegVeri.Tables(0).Rows(0).Item(28).ToString
            Verificacion.TextBoxCDcultCir.Text = dsOcuVegVeri.Tables(0).Rows(0).Item(29).ToString
            Verificacion.TextBoxMedioPlaga.Text = dsOcuVegVeri.Tables(0).Rows(0).Item(30).ToString

            ' "A", "M" and "B" map to positions 0, 1 and 2 in that order. Any other code leaves
            ' the technology unselected.
            If dsOcuVegVeri.Tables(0).Rows(0).Item(12).ToString.Trim = "A" Then
                Verificacion.ComboBoxTecnologia.SelectedIndex = 0
            ElseIf dsOcuVegVeri.Tables(0).Rows(0).Item(12).ToString.Trim = "M" Then
                Verificacion.ComboBoxTecnologia.SelectedIndex = 1
            ElseIf dsOcuVegVeri.Tables(0).Rows(0).Item(12).ToString.Trim = "B" Then
                Verificacion.ComboBoxTecnologia.SelectedIndex = 2
            Else : Verificacion.ComboBoxTecnologia.SelectedIndex = -1
            End If


            ' Column 7 is both shown as the pest code and used as the key for the name lookup in
            ' the second database.
            Verificacion.TextBoxCodPla.Text = dsOcuVegVeri.Tables(0).Rows(0).Item(7).ToString
            'CATALOGO_PLAGA()
            conexion.ConnectionString = Login.coneccion2

            comando1.CommandText = "SELECT NOMB_CIEN_PLA FROM CATALOGO_PLAGA WHERE CODI_PLAG_INT=@cod"
            comando1.Parameters.Clear()
            comando1.Parameters.Add(New SqlServerCe.SqlCeParameter("@cod", dsOcuVegVeri.Tables(0).Rows(0).Item(7).ToString))
            ds.Tables.Clear()
            adapter.Fill(ds)
            ' As with the verifier's name, a null pest name throws on the implicit String
            ' conversion.
            Verificacion.TextBoxPlaga.Text = ds.Tables(0).Rows(0).Item(0)


            indice = -1
            For i = 0 To Verificacion.ComboBoxOrgano.Items.Count - 1
                ' Organ codes are matched with EndsWith on the bare code, with no leading space,
                ' in the same way as ComboBoxMedida's.
                If Verificacion.ComboBoxOrgano.Items(i).ToString.EndsWith(dsOcuVegVeri.Tables(0).Rows(0).Item(9).ToString.Trim) Then
                    indice = i
                    i = Verificacion.ComboBoxOrgano.Items.Count
                End If
            Next
            Verificacion.ComboBoxOrgano.SelectedIndex = indice
            ' This form is hidden only once every field has loaded, so a failure anywhere above
            ' leaves it visible.
            Me.Hide()
        Catch ex As Exception
            ' On any failure Verificacion is hidden again and the full exception text is shown.
            ' Fields filled before the error stay in the hidden form until the next load or reset.
            Verificacion.Hide()
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected record, keyed by the same five values that Button2 uses to load it.
    ''' </summary>
    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim conexion As New SqlServerCe.SqlCeConnection
        Dim comando1 As New SqlServerCe.SqlCeCommand

        conexion.ConnectionString = Login.coneccion1

        comando1.Connection = conexion
        comando1.CommandText = "DELETE FROM OCURRENCIA_VIGFIT_CULTIVO WHERE CODI_SEDE_SED=@sede AND CODI_PROD_PRO=@prod AND CODI_PRED_PRE=@pred AND NUME_REGI_DEN=@regi AND CORRELATIVO=@corr"
        comando1.Parameters.Add(New SqlServerCe.SqlCeParameter("@sede", Login.ComboBoxSede.Text.Substring(0, 3)))
        comando1.Parameters.Add(New SqlServerCe.SqlCeParameter("@prod", Predios.TextBoxCodPro.Text))
        comando1.Parameters.Add(New SqlServerCe.SqlCeParameter("@pred", Predios.DataGrid1.Item(Predios.DataGrid1.CurrentRowIndex, 0).ToString))
        comando1.Parameters.Add(New SqlServerCe.SqlCeParameter("@regi", BaseNOT.DataGrid1.Item(BaseNOT.DataGrid1.CurrentRowIndex, 0).ToString))
        comando1.Parameters.Add(New SqlServerCe.SqlCeParameter("@corr", DataGrid1.Item(DataGrid1.CurrentRowIndex, 0).ToString))
        ' The connection is opened before the user is asked. It is closed afterwards whether or
        ' not they confirm.
        conexion.Open()
        ' The delete runs only on Yes. On No the record is kept, but BaseNOT.irNOTveri is still
        ' called below.
        If MessageBox.Show("El Registro se eliminará permanentemente,desea continuar?", "?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
            comando1.ExecuteNonQuery()
        End If

        conexion.Close()
        BaseNOT.irNOTveri()
    End Sub

End Class
