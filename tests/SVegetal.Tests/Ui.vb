' Test helpers: each test runs the program on a thread of its own, with the two databases made
' afresh from db/*.sql and the default forms new; it taps buttons as a user does and answers the
' message boxes that the forms show.
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Threading

' The tests share the two database files, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Ui

    ' The program's own default form instances (My.Forms of SVegetal.exe).
    ReadOnly Property F As S_Vegetal.My.MyProject.MyForms
        Get
            Return S_Vegetal.My.MyProject.Forms
        End Get
    End Property

    ' Makes the databases afresh beside SVegetal.exe, then shows Login as Sub Main does and runs
    ' prueba on the same thread. My.Forms is per thread, so every test starts with new forms.
    Sub EnPrograma(ByVal prueba As Action)
        Dim carpeta As String = Path.GetDirectoryName(New Uri(GetType(S_Vegetal.Login).Assembly.CodeBase).LocalPath)
        For Each nombre As String In {"sv_pda", "sv_pda2"}
            File.Delete(Path.Combine(carpeta, nombre & ".sdf"))
            Dim sqlite As Process = Process.Start(New ProcessStartInfo("sh", "-c ""sqlite3 -bail " & nombre & ".sdf < db/" & nombre & ".sql""") With {.WorkingDirectory = carpeta, .UseShellExecute = False})
            sqlite.WaitForExit()
            Assert.Equal(0, sqlite.ExitCode)
        Next
        Dim fallo As Exception = Nothing
        Dim hilo As New Thread(Sub()
                                   Try
                                       F.Login.Show()
                                       Application.DoEvents()
                                       prueba()
                                   Catch ex As Exception
                                       fallo = ex
                                   Finally
                                       For Each abierta As Form In Application.OpenForms.Cast(Of Form).ToList
                                           abierta.Dispose()
                                       Next
                                   End Try
                               End Sub)
        hilo.SetApartmentState(ApartmentState.STA)
        hilo.Start()
        hilo.Join()
        If fallo IsNot Nothing Then Throw New Exception(fallo.ToString, fallo)
    End Sub

    ' Taps a form's button (private ones included) by its name.
    Sub Pulsar(ByVal forma As Form, ByVal boton As String)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(forma.Controls(boton), {EventArgs.Empty})
    End Sub

    ' Login with module 0 ("Predios Seleccionados": Predios' module button is Cultivos) or 1
    ' ("Notificaciones") → Productores → Predios of producer 1000000001, plot row fila chosen:
    ' 0 is 1500000001 (server plot with a crop, its inspections, a notification and its
    ' verification), 1 is 1500000002 (with animals), 2 is 9000000001 (made on the handheld).
    Sub AbrirPredios(ByVal modulo As Integer, Optional ByVal fila As Integer = 0)
        F.Login.ComboBoxModulo.SelectedIndex = modulo
        F.Login.MenuItem1.PerformClick()
        F.Productores.TextBoxCodigo.Text = "1000000001"
        Pulsar(F.Productores, "Button1")
        F.Productores.MenuItem1.PerformClick()
        F.Predios.DataGrid1.CurrentRowIndex = fila
    End Sub

    ' Rows of a grid's table, each row's cells joined by "|".
    Function Filas(ByVal grid As DataGrid) As String()
        Return CType(grid.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray
    End Function

    ' A combo item's text with its runs of spaces made one, e.g. "Kent 001".
    Function Item(ByVal texto As Object) As String
        Return Text.RegularExpressions.Regex.Replace(CStr(texto), " +", " ")
    End Function

    ' Reads sv_pda.sdf through the program's SqlCe classes.
    Function Tabla(ByVal sql As String) As DataTable
        Dim da As New System.Data.SqlServerCe.SqlCeDataAdapter
        da.SelectCommand = New System.Data.SqlServerCe.SqlCeCommand With {.CommandText = sql, .Connection = New System.Data.SqlServerCe.SqlCeConnection With {.ConnectionString = F.Login.coneccion1}}
        Dim ds As New DataSet
        da.Fill(ds)
        Return ds.Tables(0)
    End Function

    ' Runs a statement on sv_pda.sdf through the program's SqlCe classes, to set up a case.
    Sub Ejecutar(ByVal sql As String)
        Dim conexion As New System.Data.SqlServerCe.SqlCeConnection With {.ConnectionString = F.Login.coneccion1}
        Dim comando As System.Data.SqlServerCe.SqlCeCommand = conexion.CreateCommand
        comando.CommandText = sql
        conexion.Open()
        comando.ExecuteNonQuery()
        conexion.Close()
    End Sub

    ' Runs accion, answering each message box it shows with respuesta; returns their texts, joined
    ' by "|".
    Function Mensajes(ByVal accion As Action, Optional ByVal respuesta As DialogResult = DialogResult.OK) As String
        Dim textos As New List(Of String)
        Dim reloj As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler reloj.Tick, Sub()
                                   For Each caja As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType.Name = "MessageBoxForm").ToList
                                       If caja.Visible And caja.DialogResult = DialogResult.None Then
                                           textos.Add(CStr(caja.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(caja)))
                                           caja.DialogResult = respuesta
                                       End If
                                   Next
                               End Sub
        reloj.Start()
        Try
            accion()
        Finally
            reloj.Dispose()
        End Try
        Return String.Join("|", textos)
    End Function

End Module
