Imports System.Data.SqlServerCe
''' <summary>
''' Saves a verification of a notification in OCURRENCIA_VIGFIT_CULTIVO, keyed by sede, producer,
''' plot, notification register and a CORRELATIVO number.
''' </summary>
Public Class Verificacion

    ' BuscaCultivos' "Cultivo..." case copies the crop, its varieties and stages here and shows
    ' this form again.
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The caption selects BuscaCultivos' "Cultivo..." case; adicionales(False) and the cleared
        ' grid prepare it before this form hides.
        BuscaCultivos.Text = "Cultivo..."
        BuscaCultivos.adicionales(False)
        BuscaCultivos.limpiaGrid()
        BuscaCultivos.Show()
        Me.Hide()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' irNOTveri reloads the list and shows BaseNOTVERI.
        BaseNOT.irNOTveri()
        Me.Hide()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' LabelGrabar is "s" while the record is unsaved. After a successful save it is "n", and
        ' pressing save then only warns.
        If LabelGrabar.Text = "s" Then
            'VALIDAR
            Dim c_error As String = ""
            ' The verifier, crop and pest codes are required; all other fields are saved as
            ' entered.
            If TextBoxCodVeri.Text = "" Then c_error = c_error & "* Escriba el Código del Verificador." & vbNewLine
            If TextBoxCodCultAf.Text = "" Then c_error = c_error & "* Seleccione un Cultivo." & vbNewLine
            If TextBoxCodPla.Text = "" Then c_error = c_error & "* Escriba el Código de la Plaga." & vbNewLine

            If c_error.Length = 0 Then
                Try
                    Dim ad1 As New SqlCeDataAdapter
                    Dim cn1 As New SqlCeConnection
                    Dim cm1 As New SqlCeCommand
                    Dim ds1 As New DataSet
                    Dim correlativo As String

                    cn1.ConnectionString = Login.coneccion1
                    cm1.Connection = cn1
                    ' Key of the notification: sede, producer, plot and the row chosen in BaseNOT.
                    cm1.Parameters.Add(New SqlCeParameter("@sede", Login.ComboBoxSede.Text.Substring(0, 3)))
                    cm1.Parameters.Add(New SqlCeParameter("@prod", Predios.TextBoxCodPro.Text))
                    cm1.Parameters.Add(New SqlCeParameter("@pred", Predios.DataGrid1.Item(Predios.DataGrid1.CurrentRowIndex, 0)))
                    cm1.Parameters.Add(New SqlCeParameter("@regi", BaseNOT.DataGrid1.Item(BaseNOT.DataGrid1.CurrentRowIndex, 0)))

                    ' The caption picks the mode: "Registro Verificación N" inserts with a new
                    ' CORRELATIVO, and any other caption updates the row selected in BaseNOTVERI.
                    If Me.Text = "Registro Verificación N" Then
                        ' The next CORRELATIVO of this notification: the highest plus one.
                        cm1.CommandText = "SELECT CORRELATIVO FROM OCURRENCIA_VIGFIT_CULTIVO WHERE CODI_SEDE_SED=@sede AND CODI_PROD_PRO=@prod AND CODI_PRED_PRE=@pred AND NUME_REGI_DEN=@regi ORDER BY CORRELATIVO DESC"
                        ad1.SelectCommand = cm1
                        ad1.Fill(ds1)
                        ' With no earlier verification the first value is "1". Otherwise, if the
                        ' highest is "3", Val gives 3 and the new value is "4", kept as text.
                        If ds1.Tables(0).Rows.Count = 0 Then
                            correlativo = "1"
                        Else
                            correlativo = (Val(ds1.Tables(0).Rows(0).Item(0).ToString) + 1).ToString
                        End If
                        ' Sede, producer, plot and register are written from the key parameters
                        ' added above, so the INSERT and the UPDATE share them.
                        cm1.CommandText = "INSERT INTO OCURRENCIA_VIGFIT_CULTIVO (CODI_SEDE_SED, CODI_CULT_INT, CODI_CULV_CUL, FECH_SIEM_CUL, CODI_NIVE_UNO, AREA_TOTA_CUL, AREA_AFEC_CUL, CODI_PLAG_INT, NIVE_INFE_CUL, CODI_ORGA_AFE, CODI_PROD_PRO, OBSE_CULT_CUL, TIPO_TECN_CUL, FECH_VERI_DEN, CODI_EMPL_PER, DESC_VERI_DEN, FLAG_VSAS_VER, AREA_VSAA_VER, TIPO_VSAS_VER, CODI_PRED_PRE, NUME_REGI_DEN, CORRELATIVO, CODI_MEDI_CON, OBSE_VSAS_VER, FLAG_DCMF_VER, FECH_DCMF_VER, OBSE_DCMF_VER, CULT_CIRC_VER, MEDI_PLAG_VER) " + _
                        "VALUES (@sede, @cult, @culv, @fsiem, @nive, @atot, @aafe, @plag, @infe, @orga, @prod, @obse, @tecn, @fveri, @empl, @desc, @vsas, @vsaa, @tvsa, @pred, @regi, @corr, @medi, @ovsa, @dcmf, @fdcmf, @odcmf, @circ, @mpla)"
                    Else
                        ' On update the CORRELATIVO is column 0 of BaseNOTVERI's selected row, as
                        ' text.
                        correlativo = BaseNOTVERI.DataGrid1.Item(BaseNOTVERI.DataGrid1.CurrentRowIndex, 0).ToString
                        cm1.CommandText = "UPDATE OCURRENCIA_VIGFIT_CULTIVO SET CODI_CULT_INT=@cult, CODI_CULV_CUL=@culv, FECH_SIEM_CUL=@fsiem, CODI_NIVE_UNO=@nive, AREA_TOTA_CUL=@atot, AREA_AFEC_CUL=@aafe, CODI_PLAG_INT=@plag, NIVE_INFE_CUL=@infe, CODI_ORGA_AFE=@orga, OBSE_CULT_CUL=@obse, TIPO_TECN_CUL=@tecn, FECH_VERI_DEN=@fveri, CODI_EMPL_PER=@empl, DESC_VERI_DEN=@desc, FLAG_VSAS_VER=@vsas, AREA_VSAA_VER=@vsaa, TIPO_VSAS_VER=@tvsa, CODI_MEDI_CON=@medi, OBSE_VSAS_VER=@ovsa, FLAG_DCMF_VER=@dcmf, FECH_DCMF_VER=@fdcmf, OBSE_DCMF_VER=@odcmf, CULT_CIRC_VER=@circ, MEDI_PLAG_VER=@mpla " + _
                        "WHERE CODI_SEDE_SED=@sede AND CODI_PROD_PRO=@prod AND CODI_PRED_PRE=@pred AND NUME_REGI_DEN=@regi AND CORRELATIVO=@corr"
                    End If

                    ' @corr is added only after the SELECT has run, so that query carries just the
                    ' four key values.
                    cm1.Parameters.Add(New SqlCeParameter("@corr", correlativo))
                    cm1.Parameters.Add(New SqlCeParameter("@cult", TextBoxCodCultAf.Text))
                    ' Combo items end with their code: the text after the last space ("" if none
                    ' is chosen).
                    cm1.Parameters.Add(New SqlCeParameter("@culv", ComboBoxVariedad.Text.Trim.Substring(ComboBoxVariedad.Text.Trim.LastIndexOf(" ") + 1)))
                    ' This constructor takes a type rather than a value, so the date goes in
                    ' through Value after Add, which returns the parameter.
                    cm1.Parameters.Add(New SqlCeParameter("@fsiem", SqlDbType.DateTime)).Value = DateTimePickerSiem.Value
                    ' The stage code is cut from the stage combo the same way as the variety.
                    cm1.Parameters.Add(New SqlCeParameter("@nive", ComboBoxFen.Text.Trim.Substring(ComboBoxFen.Text.Trim.LastIndexOf(" ") + 1)))
                    cm1.Parameters.Add(New SqlCeParameter("@atot", TextBoxAreaT.Text))
                    cm1.Parameters.Add(New SqlCeParameter("@aafe", TextBoxAfecA.Text))
                    cm1.Parameters.Add(New SqlCeParameter("@plag", TextBoxCodPla.Text))
                    cm1.Parameters.Add(New SqlCeParameter("@infe", TextBoxInf.Text))
                    ' The organ and control measure codes are also taken from the end of their
                    ' item text; an empty combo saves "".
                    cm1.Parameters.Add(New SqlCeParameter("@orga", ComboBoxOrgano.Text.Trim.Substring(ComboBoxOrgano.Text.Trim.LastIndexOf(" ") + 1)))
                    cm1.Parameters.Add(New SqlCeParameter("@obse", TextBoxObser.Text))
                    ' The fixed combos' codes follow their item order; index -1 picks the leading
                    ' blank, saved as "".
                    cm1.Parameters.Add(New SqlCeParameter("@tecn", " AMB".Substring(ComboBoxTecnologia.SelectedIndex + 1, 1).Trim))
                    cm1.Parameters.Add(New SqlCeParameter("@fveri", SqlDbType.DateTime)).Value = DateTimePickerVeri.Value
                    cm1.Parameters.Add(New SqlCeParameter("@empl", TextBoxCodVeri.Text))
                    cm1.Parameters.Add(New SqlCeParameter("@desc", TextBoxDescrip.Text))
                    cm1.Parameters.Add(New SqlCeParameter("@vsas", If(RadioButtonVSAS.Checked, "S", "N")))
                    cm1.Parameters.Add(New SqlCeParameter("@vsaa", TextBoxVSAA.Text))
                    ' With " AP", index 0 gives "A", index 1 gives "P", and no choice gives ""
                    ' after Trim.
                    cm1.Parameters.Add(New SqlCeParameter("@tvsa", " AP".Substring(ComboBoxVSTipo.SelectedIndex + 1, 1).Trim))
                    cm1.Parameters.Add(New SqlCeParameter("@medi", ComboBoxMedida.Text.Trim.Substring(ComboBoxMedida.Text.Trim.LastIndexOf(" ") + 1)))
                    cm1.Parameters.Add(New SqlCeParameter("@ovsa", TextBoxVSObs.Text))
                    ' Likewise, with " SN" index 0 saves "S", index 1 saves "N" and no choice
                    ' saves "". The date below is saved either way.
                    cm1.Parameters.Add(New SqlCeParameter("@dcmf", " SN".Substring(ComboBoxDCMF.SelectedIndex + 1, 1).Trim))
                    cm1.Parameters.Add(New SqlCeParameter("@fdcmf", SqlDbType.DateTime)).Value = DateTimePickerMF.Value
                    cm1.Parameters.Add(New SqlCeParameter("@odcmf", TextBoxCDObs.Text))
                    cm1.Parameters.Add(New SqlCeParameter("@circ", TextBoxCDcultCir.Text))
                    cm1.Parameters.Add(New SqlCeParameter("@mpla", TextBoxMedioPlaga.Text))

                    ' Only the INSERT or UPDATE uses the opened connection; the SELECT's adapter
                    ' opened and closed it by itself.
                    cn1.Open()
                    cm1.ExecuteNonQuery()
                    cn1.Close()

                    MessageBox.Show("Registro Guardado...")
                    ' Only a completed write reaches here. On an exception LabelGrabar stays "s",
                    ' and the save can be tried again.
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
