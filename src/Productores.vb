Imports System.Data.SqlServerCe
''' <summary>
''' Finds a producer and opens its plots in Predios, where every module starts.
''' </summary>
Public Class Productores

    ''' <summary>
    ''' Lists the producers that match every field typed; an empty field matches all.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim da As New SqlCeDataAdapter
            Dim db As New SqlCeConnection
            Dim cmd As New SqlCeCommand
            Dim ds As New DataSet
            db.ConnectionString = Login.coneccion1
            cmd.Connection = db
            cmd.CommandText = "SELECT CODI_PROD_PRO AS Codigo, APEL_PROD_PRO+' '+NOMB_PROD_PRO AS Productor, NUME_DNI_PRO AS DNI FROM PRODUCTORES_PADRON " & _
                              "WHERE CODI_PROD_PRO LIKE @cod AND NUME_DNI_PRO LIKE @dni AND NUME_RUC_PRO LIKE @ruc AND APEL_PROD_PRO LIKE @ape AND NOMB_PROD_PRO LIKE @nom"
            cmd.Parameters.Add(New SqlCeParameter("@cod", "%" & TextBoxCodigo.Text.Trim & "%"))
            cmd.Parameters.Add(New SqlCeParameter("@dni", "%" & TextBoxDni.Text.Trim & "%"))
            cmd.Parameters.Add(New SqlCeParameter("@ruc", "%" & TextBoxRuc.Text.Trim & "%"))
            cmd.Parameters.Add(New SqlCeParameter("@ape", "%" & TextBoxApellido.Text.Trim & "%"))
            cmd.Parameters.Add(New SqlCeParameter("@nom", "%" & TextBoxNombre.Text.Trim & "%"))
            da.SelectCommand = cmd
            ' At most 100 producers are loaded.
            da.Fill(ds, 0, 100, "PRODUCTORES_PADRON")
            DataGrid1.DataSource = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills Predios with the chosen producer and its plots: columns 0 code, 1 name, 2 area, which
    ''' Predios reads by position. Predios.Button3 calls it again to reload the list.
    ''' </summary>
    Public Sub IrPredios()
        If DataGrid1.CurrentRowIndex = -1 Then
            MessageBox.Show("Seleccione un Productor...")
            Exit Sub
        End If
        Predios.TextBoxCodPro.Text = DataGrid1(DataGrid1.CurrentRowIndex, 0)
        Predios.TextBoxNomPro.Text = DataGrid1(DataGrid1.CurrentRowIndex, 1)

        Dim da As New SqlCeDataAdapter
        Dim db As New SqlCeConnection
        Dim cmd As New SqlCeCommand
        Dim ds As New DataSet
        db.ConnectionString = Login.coneccion1
        cmd.Connection = db
        cmd.CommandText = "SELECT CODI_PRED_PRE AS Codigo, NOMB_PRED_PRE AS Predio, AREA_PRED_PRE AS Area FROM PREDIOS_PADRON WHERE CODI_PROD_PRO=@prod ORDER BY CODI_PRED_PRE"
        cmd.Parameters.Add(New SqlCeParameter("@prod", Predios.TextBoxCodPro.Text))
        da.SelectCommand = cmd
        da.Fill(ds)
        Predios.DataGrid1.DataSource = ds.Tables(0)
        Predios.Show()
        Me.Hide()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        IrPredios()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Login.Show()
        Me.Hide()
    End Sub

End Class
