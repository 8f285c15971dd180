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
