Imports System.Data.SqlServerCe
''' <summary>
''' Edits one plot of the producer: the location combos cascade from department to province to
''' district, and MenuItem1 looks up the codes for the chosen names and writes PREDIOS_PADRON.
''' </summary>
Public Class EditarPredio
    ' The districts of the department and province named in the combos.
    Const distritos As String = " FROM TDISTRITOS AS T, TPROVINCIAS AS P, TDEPARTAMENTOS AS D WHERE T.CODI_DEPA_DPT=P.CODI_DEPA_DPT AND T.CODI_PROV_TPR=P.CODI_PROV_TPR AND " & _
                                "P.CODI_DEPA_DPT=D.CODI_DEPA_DPT AND D.NOMB_DPTO_DPT=@depa AND P.NOMB_PROV_TPR=@prov"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' The departments are listed before Predios.Button2 sets the combos' Text to the stored
        ' names, so that this selects the items and lists the provinces and districts.
        Llenar(ComboBoxDepartamento, "SELECT NOMB_DPTO_DPT FROM TDEPARTAMENTOS ORDER BY NOMB_DPTO_DPT")
    End Sub

    ' Lists in the combo the names that the query returns for the department and province chosen.
    Private Sub Llenar(ByVal combo As ComboBox, ByVal consulta As String)
        ' Every call builds its own adapter, connection and data set, so nothing is shared between
        ' refills.
        Dim da As New SqlCeDataAdapter
        Dim db As New SqlCeConnection
        Dim cmd As New SqlCeCommand
        Dim ds As New DataSet
        Dim i As Integer

        db.ConnectionString = Login.coneccion1
        cmd.Connection = db
        cmd.CommandText = consulta
        ' Both names are bound on every call from the combos' current text. The province query
        ' reads only @depa and the district query reads both, so the department and province must
        ' be refilled in that order.
        cmd.Parameters.Add(New SqlCeParameter("@depa", ComboBoxDepartamento.Text))
        cmd.Parameters.Add(New SqlCeParameter("@prov", ComboBoxProvincia.Text))
        da.SelectCommand = cmd
        ' The adapter opens the closed connection for the query and closes it again, which is why
        ' no Open or Close appears here.
        da.Fill(ds)

        ' Clearing the items and the text drops any earlier choice, so a list never keeps names
        ' from another department or province.
        combo.Items.Clear()
        combo.Text = ""
        For i = 0 To ds.Tables(0).Rows.Count - 1
            combo.Items.Add(ds.Tables(0).Rows(i).Item(0).ToString)
        Next i
    End Sub

    Private Sub ComboBoxDepartamento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDepartamento.SelectedIndexChanged
        Llenar(ComboBoxProvincia, "SELECT P.NOMB_PROV_TPR FROM TPROVINCIAS AS P, TDEPARTAMENTOS AS D WHERE P.CODI_DEPA_DPT=D.CODI_DEPA_DPT AND D.NOMB_DPTO_DPT=@depa ORDER BY P.NOMB_PROV_TPR")
        ' The province text was just cleared, so this refill runs with an empty @prov. That leaves
        ' the district list empty until a province is picked, which raises this handler again.
        ComboBoxProvincia_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub ComboBoxProvincia_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxProvincia.SelectedIndexChanged
        Llenar(ComboBoxDistrito, "SELECT T.NOMB_DIST_TDI" & distritos & " ORDER BY T.NOMB_DIST_TDI")
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        'VALIDAR
        Dim c_error As String = ""
        ' Only the plot's name and area are required; every other field is saved as typed, empty
        ' included.
        If TextBoxNombrePredio.Text = "" Then c_error = c_error & "* Escriba el Nombre del Predio." & vbNewLine
        If TextBoxArea.Text = "" Then c_error = c_error & "* Escriba el Área del Predio." & vbNewLine

        If c_error.Length = 0 Then
            Try
                Dim da As New SqlCeDataAdapter
                Dim db As New SqlCeConnection
                Dim cmd As New SqlCeCommand
                Dim ds As New DataSet
                Dim depa As String = ""
                Dim prov As String = ""
                Dim dist As String = ""

                db.ConnectionString = Login.coneccion1
                cmd.Connection = db
                ' The codes of the location are looked up by the names in the combos. Without a
                ' full location they are saved empty.
                cmd.CommandText = "SELECT T.CODI_DEPA_DPT, T.CODI_PROV_TPR, T.CODI_DIST_TDI" & distritos & " AND T.NOMB_DIST_TDI=@dist"
                cmd.Parameters.Add(New SqlCeParameter("@depa", ComboBoxDepartamento.Text))
                cmd.Parameters.Add(New SqlCeParameter("@prov", ComboBoxProvincia.Text))
                cmd.Parameters.Add(New SqlCeParameter("@dist", ComboBoxDistrito.Text))
                da.SelectCommand = cmd
                da.Fill(ds)
                ' No row comes back when a name is blank or doesn't match, for example when no
                ' district is chosen; then depa, prov and dist keep "" and are saved like that.
                If ds.Tables(0).Rows.Count > 0 Then
                    depa = ds.Tables(0).Rows(0).Item(0).ToString
                    prov = ds.Tables(0).Rows(0).Item(1).ToString
                    dist = ds.Tables(0).Rows(0).Item(2).ToString
                End If

                ' The caption set by the opener picks the mode: "Nuevo Predio." inserts a row, and
                ' any other caption updates the row whose plot code is in TextBoxCodPre.
                If Me.Text = "Nuevo Predio." Then
                    ' The same three location codes fill both the _PRE and the _PRO columns, and
                    ' PDA is always written as 1.
                    cmd.CommandText = "INSERT INTO PREDIOS_PADRON (CODI_PROD_PRO, CODI_PRED_PRE, PDA, CODI_DEPA_PRE, CODI_PROV_PRE, CODI_DIST_PRE, NOMB_PRED_PRE, AREA_PRED_PRE, LATI_PRED_PRE, LONG_PRED_PRE, ALTI_PRED_PRE, " & _
                                      "APEL_PROP_PRE, NOMB_PROP_PRE, DIRE_PROP_PRE, FLAG_NOMB_PRE, COND_PRED_PRE, NOMB_CCPP_PRE, CODI_DEPA_PRO, CODI_PROV_PRO, CODI_DIST_PRO) " & _
                                      "VALUES (@prod, @pred, 1, @cdepa, @cprov, @cdist, @nomb, @area, @lati, @long, @alti, @apel, @nomp, @dire, @flag, @cond, @ccpp, @cdepa, @cprov, @cdist)"
                Else
                    cmd.CommandText = "UPDATE PREDIOS_PADRON SET NOMB_PRED_PRE=@nomb, AREA_PRED_PRE=@area, LATI_PRED_PRE=@lati, LONG_PRED_PRE=@long, ALTI_PRED_PRE=@alti, APEL_PROP_PRE=@apel, NOMB_PROP_PRE=@nomp, " & _
                                      "DIRE_PROP_PRE=@dire, FLAG_NOMB_PRE=@flag, COND_PRED_PRE=@cond, NOMB_CCPP_PRE=@ccpp, CODI_DEPA_PRO=@cdepa, CODI_PROV_PRO=@cprov, CODI_DIST_PRO=@cdist WHERE CODI_PRED_PRE=@pred"
                End If
                ' The lookup's three parameters are removed so the command can carry the save's
                ' own set; @prod is read only by the INSERT.
                cmd.Parameters.Clear()
                cmd.Parameters.Add(New SqlCeParameter("@prod", TextBoxCodigo.Text))
                cmd.Parameters.Add(New SqlCeParameter("@pred", TextBoxCodPre.Text))
                cmd.Parameters.Add(New SqlCeParameter("@cdepa", depa))
                cmd.Parameters.Add(New SqlCeParameter("@cprov", prov))
                cmd.Parameters.Add(New SqlCeParameter("@cdist", dist))
                cmd.Parameters.Add(New SqlCeParameter("@nomb", TextBoxNombrePredio.Text))
                cmd.Parameters.Add(New SqlCeParameter("@area", TextBoxArea.Text))
                cmd.Parameters.Add(New SqlCeParameter("@lati", TextBoxLatitud.Text))
                cmd.Parameters.Add(New SqlCeParameter("@long", TextBoxLongitud.Text))
                cmd.Parameters.Add(New SqlCeParameter("@alti", TextBoxAltitud.Text))
                ' Predios.Button2 splits the surnames at the first space.
                cmd.Parameters.Add(New SqlCeParameter("@apel", TextBoxApaterno.Text & " " & TextBoxAmaterno.Text))
                cmd.Parameters.Add(New SqlCeParameter("@nomp", TextBoxNombres.Text))
                cmd.Parameters.Add(New SqlCeParameter("@dire", TextBoxDireccion.Text))
                If CheckBoxNombre.Checked = True Then
                    cmd.Parameters.Add(New SqlCeParameter("@flag", "S"))
                Else
                    cmd.Parameters.Add(New SqlCeParameter("@flag", "N"))
                End If
                ' Combo indexes 0 to 3 are the codes P, A, O and U.
                cmd.Parameters.Add(New SqlCeParameter("@cond", "PAOU".Substring(ComboBoxCondicion.SelectedIndex, 1)))
                cmd.Parameters.Add(New SqlCeParameter("@ccpp", ComboBoxCCPP.Text))

                ' The connection is opened just around the single write and closed right after it
                ' succeeds.
                db.Open()
                cmd.ExecuteNonQuery()
                db.Close()

                MessageBox.Show("Registro Guardado...")
            Catch ex As Exception
                ' Any failure, from the lookup or the write, is shown in full and leaves the form
                ' as it is.
                MessageBox.Show(ex.ToString())
            End Try
        Else
            MessageBox.Show(c_error)
        End If
    End Sub

    ''' <summary>
    ''' IrPredios reloads the plot list from the database, so a saved name or area shows in Predios
    ''' when it returns there.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Productores.IrPredios()
        Me.Hide()
    End Sub
End Class
