Imports System.Data.SqlServerCe


Partial Public Class Login
    '-----------------------------'
    '   Declaración de variables  '
    '-----------------------------'
    '-----------------------------'
    Public coneccion1 As String = "Data Source =" & ControlChars.Quote & DLLPath(True).Replace("file:\", "") & "sv_pda.sdf" & ControlChars.Quote & "; Password =" & ControlChars.Quote & "your_password" & ControlChars.Quote & "; Max Database Size=256;"
    ''' <summary>
    ''' Built like coneccion1 but naming sv_pda2.sdf. DLLPath(True) ends in a backslash and the
    ''' file:\ prefix left from the CodeBase URI is removed, so the file name can be appended to a
    ''' plain folder path.
    ''' </summary>
    Public coneccion2 As String = "Data Source =" & ControlChars.Quote & DLLPath(True).Replace("file:\", "") & "sv_pda2.sdf" & ControlChars.Quote & "; Password =" & ControlChars.Quote & "your_password" & ControlChars.Quote & "; Max Database Size=256;"
    ''' <summary>
    ''' Only the application folder, with the trailing backslash and without the file:\ prefix.
    ''' </summary>
    Public coneccion3 As String = DLLPath(True).Replace("file:\", "")
    ''' <summary>
    ''' Shared data-access objects; Login_Load wires command, connection and adapter together before
    ''' the first Fill.
    ''' </summary>
    Dim adapter As New SqlCeDataAdapter
    Dim connection As New SqlCeConnection
    Dim command As New SqlCeCommand
    Dim dtset As New DataSet
    ''' <summary>
    ''' Class-level counter for the row loop in Login_Load.
    ''' </summary>
    Dim i As Integer
    '-----------------------------'
    '-----------------------------'
    Public Shared Sub Main()
        ' Runs the message loop on the Login form; when that form closes, Run returns and the
        ' program ends.
        Application.Run(Login)
    End Sub

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The CodeBase is a URI, so the directory taken from it keeps a file: prefix that callers
    ''' strip themselves. backSlash adds a separator so a file name can be concatenated directly.
    ''' </summary>
    Public Function DLLPath(Optional ByVal backSlash As Boolean = False) As String
        Dim mypath As String
        mypath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetName().CodeBase.ToString)
        If backSlash = True Then
            mypath = mypath & "\"
        End If
        Return mypath
    End Function
    ''' <summary>
    ''' Collects one line for each empty field, so the user sees every missing entry at once.
    ''' Navigation happens only when all four fields are filled.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        '-----------------------------'
        '   Declaración de variables  '
        '-----------------------------'
        Dim mensajes As String
        '-----------------------------'
        '-----------------------------'
        mensajes = ""
        '--------------------------------------------------'
        '----------------------'
        '   Control Cajas      '
        '----------------------'
        If ComboBoxSede.Text = "" Then
            mensajes = mensajes + "* Seleccione una Sede." + vbCrLf
        End If
        If ComboBoxModulo.Text = "" Then
            mensajes = mensajes + "* Seleccione un Módulo." + vbCrLf
        End If
        If ComboBoxUsuario.Text = "" Then
            mensajes = mensajes + "* Seleccione un Usuario." + vbCrLf
        End If
        If TextBoxContraseña.Text = "" Then
            mensajes = mensajes + "* Escriba una Contraseña." + vbCrLf
        End If
        '----------------------'
        '---------------------'
        '   Salida             '
        '---------------------'
        If mensajes = "" Then
            ' Transacciones opens its own form directly. Every other module goes through
            ' Productores, with the module name carried in the Predios button caption.
            If ComboBoxModulo.Text = "Transacciones" Then
                Transacciones.Show()
                Me.Hide()
            Else
                Predios.ButtonModulo.Text = ComboBoxModulo.Text.Trim
                '--------------------------------'
                If ComboBoxModulo.Text = "Predios Seleccionados" Then
                    ' The entry "Predios Seleccionados" is shown on the button as "Cultivos".
                    Predios.ButtonModulo.Text = "Cultivos"
                End If
                '--------------------------------'
                Productores.Show()
                Me.Hide()
            End If
            ' Clears the Productores search fields after every successful login, including on the
            ' Transacciones path. Any exception here is swallowed.
            Try
                Productores.TextBoxCodigo.Text = ""
                Productores.TextBoxDni.Text = ""
                Productores.TextBoxRuc.Text = ""
                Productores.TextBoxApellido.Text = ""
                Productores.TextBoxNombre.Text = ""
            Catch ex As Exception
            End Try
        Else
            MessageBox.Show(mensajes)
        End If
        '---------------------'
    End Sub
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Closing this main form ends Application.Run.
        Me.Close()
    End Sub
    Private Sub Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the Sede list from SEDES_INEI in the first database. Each item joins columns 0 and
        ' 1 as "code-name".
        connection.ConnectionString = coneccion1
        command.Connection = connection
        adapter.SelectCommand = command
        command.CommandText = "SELECT * FROM SEDES_INEI"
        ' Clearing first keeps a repeated Fill from adding the rows again.
        dtset.Tables.Clear()
        adapter.Fill(dtset)
        ComboBoxSede.Items.Clear()
        For i = 0 To dtset.Tables(0).Rows.Count - 1
            ComboBoxSede.Items.Add(dtset.Tables(0).Rows(i).Item(0) + "-" + dtset.Tables(0).Rows(i).Item(1))
        Next
        ' Index 0 requires at least one item in each combo. If SEDES_INEI returns no rows, this
        ' line throws.
        ComboBoxSede.SelectedIndex = 0
        ComboBoxModulo.SelectedIndex = 0
        ComboBoxUsuario.SelectedIndex = 0
    End Sub
    '-------------------------'
    '   Evento del Botón      '
    '-------------------------'
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
    End Sub

End Class
