Imports System.Data.SqlServerCe
''' <summary>
''' Records one crop of the plot chosen in Predios in PREDIO_PILOTO_CULTIVO, along with its previous
''' crop and two surrounding crops, which are picked through BuscaCultivos.
''' </summary>
Public Class PrediosCultivo

    ' The four buttons' captions are BuscaCultivos' titles: "Cultivo Principal", "Cultivo Anterior",
    ' "Cultivo Circundante 1" and "Cultivo Circundante 2".
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click
        ' The caption is passed as BuscaCultivos' title, and adicionales gets True only for
        ' "Cultivo Anterior".
        BuscaCultivos.Text = CType(sender, Button).Text
        BuscaCultivos.adicionales(BuscaCultivos.Text = "Cultivo Anterior")
        ' The search grid is emptied before that form is shown, so no earlier results remain.
        BuscaCultivos.limpiaGrid()
        BuscaCultivos.Show()
        Me.Hide()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' LabelGrabar is "s" until a save succeeds and "n" after it, and from then on pressing
        ' save only warns.
        If LabelGrabar.Text = "s" Then
            Dim c_error As String = ""
            ' Only the main crop's code and its area are required; the previous and surrounding
            ' crops may stay empty.
            If TextBoxCodCul.Text = "" Then c_error = c_error & "* Seleccione un Cultivo Principal." & vbNewLine
            If TextBoxArea.Text = "" Then c_error = c_error & "* Escriba el Área." & vbNewLine

            If c_error.Length = 0 Then
                Try
                    ' Starting at 1 covers a plot with no crops yet, where the SELECT returns no
                    ' row.
                    Dim NUMR_REGI As Integer = 1
                    Dim ad1 As New SqlCeDataAdapter
                    Dim cn1 As New SqlCeConnection
                    Dim ds1 As New DataSet
                    cn1.ConnectionString = Login.coneccion1
                    Dim command As SqlCeCommand = cn1.CreateCommand()

                    ' The caption picks the mode: "Registro Cultivo N" inserts with the next
                    ' register number, and any other caption updates the row chosen in BasePS.
                    If Me.Text = "Registro Cultivo N" Then
                        ' The plot's highest register number plus one.
                        command.CommandText = "SELECT NUME_REGI_PRE FROM PREDIO_PILOTO_CULTIVO WHERE CODI_PROD_PRO=@prod AND CODI_PRED_PRE=@pred ORDER BY NUME_REGI_PRE DESC"
                        command.Parameters.AddWithValue("@prod", Predios.TextBoxCodPro.Text.Trim)
                        ' The plot code is column 0 of Predios' selected row, turned into text.
                        command.Parameters.AddWithValue("@pred", Convert.ToString(Predios.DataGrid1(Predios.DataGrid1.CurrentRowIndex, 0)))
                        ad1.SelectCommand = command
                        ad1.Fill(ds1)
                        ' For example, registers 1, 2 and 5 come back as 5, 2, 1, so the new one
                        ' gets 6.
                        If ds1.Tables(0).Rows.Count > 0 Then NUMR_REGI = Val(ds1.Tables(0).Rows(0).Item(0).ToString) + 1
                        ' The SELECT's parameters are removed because the same names are added
                        ' again below for the save.
                        command.Parameters.Clear()
                        ' ESTA_PRIO_CUL, the list's order, takes the register number too.
                        command.CommandText = "INSERT INTO PREDIO_PILOTO_CULTIVO (NUME_REGI_PRE, ESTA_PRIO_CUL, CODI_PROD_PRO, CODI_PRED_PRE, " & _
                                              "CODI_CULT_INT, CODI_CULV_CUL, AREA_SEMB_PRE, OBSE_CULT_PRE, NOMB_CULT_PRE, CODI_CULT_ANT, CODI_CULV_ANT, " & _
                                              "CODI_CULT_CI1, CODI_CULV_CI1, CODI_CULT_CI2, CODI_CULV_CI2, ANIO_CULT_ANT, PERI_CULT_ANT, OBSE_CULT_ANT, " & _
                                              "PERFIL_FEN, AREA_CULT_CI1, AREA_CULT_CI2, CODI_NIVE_TEC, NOMB_CULT_CI1, NOMB_CULT_CI2, NOMB_CULT_ANT, TIPO_EXPL_PRE) " & _
                                              "VALUES (@regi, @regi, @prod, @pred, @cul, @culv, @area, @obs, @nom, @ant, @antv, @ci1, @ci1v, @ci2, @ci2v, " & _
                                              "@anio, @peri, @antobs, @fen, @area1, @area2, @nive, @nom1, @nom2, @nomant, @expl)"
                    Else
                        ' On update the register number is column 0 of the row selected in BasePS.
                        NUMR_REGI = BasePS.DataGrid1(BasePS.DataGrid1.CurrentRowIndex, 0)
                        command.CommandText = "UPDATE PREDIO_PILOTO_CULTIVO SET CODI_CULT_INT=@cul, CODI_CULV_CUL=@culv, AREA_SEMB_PRE=@area, " & _
                                              "OBSE_CULT_PRE=@obs, NOMB_CULT_PRE=@nom, CODI_CULT_ANT=@ant, CODI_CULV_ANT=@antv, CODI_CULT_CI1=@ci1, " & _
                                              "CODI_CULV_CI1=@ci1v, CODI_CULT_CI2=@ci2, CODI_CULV_CI2=@ci2v, ANIO_CULT_ANT=@anio, PERI_CULT_ANT=@peri, " & _
                                              "OBSE_CULT_ANT=@antobs, PERFIL_FEN=@fen, AREA_CULT_CI1=@area1, AREA_CULT_CI2=@area2, CODI_NIVE_TEC=@nive, " & _
                                              "NOMB_CULT_CI1=@nom1, NOMB_CULT_CI2=@nom2, NOMB_CULT_ANT=@nomant, TIPO_EXPL_PRE=@expl " & _
                                              "WHERE NUME_REGI_PRE=@regi AND CODI_PROD_PRO=@prod AND CODI_PRED_PRE=@pred"
                    End If
                    ' One parameter set serves both statements; the INSERT reads @regi twice, once
                    ' for the register and once for the order.
                    command.Parameters.AddWithValue("@regi", NUMR_REGI)
                    command.Parameters.AddWithValue("@prod", Predios.TextBoxCodPro.Text.Trim)
                    command.Parameters.AddWithValue("@pred", Convert.ToString(Predios.DataGrid1(Predios.DataGrid1.CurrentRowIndex, 0)))
                    command.Parameters.AddWithValue("@cul", TextBoxCodCul.Text)
                    ' Cultivar and explotación items end in their code after spaces; nivel items
                    ' start with theirs.
                    command.Parameters.AddWithValue("@culv", ComboBoxCultivar.Text.Trim.Substring(ComboBoxCultivar.Text.Trim.LastIndexOf(" ") + 1))
                    command.Parameters.AddWithValue("@area", TextBoxArea.Text)
                    command.Parameters.AddWithValue("@obs", TextBoxObs.Text)
                    ' The crop names shown in the text boxes are saved alongside their codes.
                    command.Parameters.AddWithValue("@nom", TextBoxNomCul.Text)
                    command.Parameters.AddWithValue("@ant", TextBoxCodCulAnt.Text)
                    command.Parameters.AddWithValue("@antv", ComboBoxCultivarAnte.Text.Trim.Substring(ComboBoxCultivarAnte.Text.Trim.LastIndexOf(" ") + 1))
                    command.Parameters.AddWithValue("@ci1", TextBoxCodCulCir1.Text)
                    command.Parameters.AddWithValue("@ci1v", ComboBoxCultivarCir1.Text.Trim.Substring(ComboBoxCultivarCir1.Text.Trim.LastIndexOf(" ") + 1))
                    command.Parameters.AddWithValue("@ci2", TextBoxCodCulCir2.Text)
                    command.Parameters.AddWithValue("@ci2v", ComboBoxCultivarCir2.Text.Trim.Substring(ComboBoxCultivarCir2.Text.Trim.LastIndexOf(" ") + 1))
                    command.Parameters.AddWithValue("@anio", TextBoxCAaño.Text)
                    command.Parameters.AddWithValue("@peri", TextBoxCAperiodo.Text)
                    command.Parameters.AddWithValue("@antobs", TextBoxCAobs.Text)
                    command.Parameters.AddWithValue("@fen", TextBoxFenCul.Text)
                    command.Parameters.AddWithValue("@area1", TextBoxArea1.Text)
                    command.Parameters.AddWithValue("@area2", TextBoxArea2.Text)
                    ' Split keeps the part before the first space: "3 Alto" gives "3", and empty
                    ' text gives "".
                    command.Parameters.AddWithValue("@nive", ComboBoxNivel.Text.Split(" "c)(0))
                    command.Parameters.AddWithValue("@nom1", TextBoxCulCir1.Text)
                    command.Parameters.AddWithValue("@nom2", TextBoxCulCir2.Text)
                    command.Parameters.AddWithValue("@nomant", TextBoxCulAnt.Text)
                    command.Parameters.AddWithValue("@expl", ComboBoxExplot.Text.Trim.Substring(ComboBoxExplot.Text.Trim.LastIndexOf(" ") + 1))

                    ' The connection stays open only for the write; the SELECT's adapter managed
                    ' its own opening.
                    cn1.Open()
                    command.ExecuteNonQuery()
                    cn1.Close()

                    MessageBox.Show("Registro Guardado...")
                    LabelGrabar.Text = "n"
                Catch ex As Exception
                    ' A failed write keeps LabelGrabar at "s", so the user can correct the form
                    ' and save again.
                    MessageBox.Show(ex.ToString())
                End Try
            Else
                MessageBox.Show(c_error)
            End If
        Else
            MessageBox.Show("El registro ya fue guardado...")
        End If
    End Sub

    ''' <summary>
    ''' Going back calls Predios.irPS and then hides this form.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Predios.irPS()
        Me.Hide()
    End Sub
End Class
