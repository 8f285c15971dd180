<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Notificacion
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBoxFuente = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxPre = New System.Windows.Forms.TextBox()
        Me.TextBoxPro = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboBoxMedios = New System.Windows.Forms.ComboBox()
        Me.ComboBoxNombreFuente = New System.Windows.Forms.ComboBox()
        Me.DateTimePickerInicio = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePickerNot = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxDescrip = New System.Windows.Forms.TextBox()
        Me.RadioButtonAlmacen = New System.Windows.Forms.RadioButton()
        Me.RadioButtonCampo = New System.Windows.Forms.RadioButton()
        Me.ComboBoxExpl = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBoxNotificador = New System.Windows.Forms.TextBox()
        Me.LabelGrabar = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.mainMenu1.MenuItems.Add(Me.MenuItem2)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Grabar"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "Salir"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(4, 183)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 17)
        Me.Label3.Text = "Notificador"
        '
        'ComboBoxFuente
        '
        Me.ComboBoxFuente.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxFuente.Location = New System.Drawing.Point(66, 83)
        Me.ComboBoxFuente.Name = "ComboBoxFuente"
        Me.ComboBoxFuente.Size = New System.Drawing.Size(170, 19)
        Me.ComboBoxFuente.TabIndex = 110
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label9.Location = New System.Drawing.Point(4, 206)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 22)
        Me.Label9.Text = "Descrip."
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(4, 158)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 17)
        Me.Label8.Text = "Fech. Not."
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(4, 133)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 17)
        Me.Label7.Text = "Fech. Inico"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(4, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 27)
        Me.Label5.Text = "Nombre Fuente"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(4, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 17)
        Me.Label4.Text = "Fuente"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(4, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 17)
        Me.Label1.Text = "Medio"
        '
        'TextBoxPre
        '
        Me.TextBoxPre.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxPre.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxPre.Location = New System.Drawing.Point(66, 22)
        Me.TextBoxPre.Name = "TextBoxPre"
        Me.TextBoxPre.ReadOnly = True
        Me.TextBoxPre.Size = New System.Drawing.Size(170, 18)
        Me.TextBoxPre.TabIndex = 109
        '
        'TextBoxPro
        '
        Me.TextBoxPro.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxPro.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxPro.Location = New System.Drawing.Point(66, 3)
        Me.TextBoxPro.Name = "TextBoxPro"
        Me.TextBoxPro.ReadOnly = True
        Me.TextBoxPro.Size = New System.Drawing.Size(170, 18)
        Me.TextBoxPro.TabIndex = 108
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(4, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 12)
        Me.Label2.Text = "Productor"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.Location = New System.Drawing.Point(4, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 12)
        Me.Label11.Text = "Predio"
        '
        'ComboBoxMedios
        '
        Me.ComboBoxMedios.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxMedios.Items.Add("Oral                                                                                                                          01")
        Me.ComboBoxMedios.Items.Add("Escrito                                                                                                                          02")
        Me.ComboBoxMedios.Items.Add("Radio                                                                                                                          03")
        Me.ComboBoxMedios.Items.Add("Prensa Escrita                                                                                                                          04")
        Me.ComboBoxMedios.Items.Add("Telefono                                                                                                                          05")
        Me.ComboBoxMedios.Items.Add("Internet                                                                                                                          06")
        Me.ComboBoxMedios.Items.Add("Fax                                                                                                                          07")
        Me.ComboBoxMedios.Location = New System.Drawing.Point(66, 60)
        Me.ComboBoxMedios.Name = "ComboBoxMedios"
        Me.ComboBoxMedios.Size = New System.Drawing.Size(170, 19)
        Me.ComboBoxMedios.TabIndex = 127
        '
        'ComboBoxNombreFuente
        '
        Me.ComboBoxNombreFuente.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxNombreFuente.Location = New System.Drawing.Point(66, 108)
        Me.ComboBoxNombreFuente.Name = "ComboBoxNombreFuente"
        Me.ComboBoxNombreFuente.Size = New System.Drawing.Size(170, 19)
        Me.ComboBoxNombreFuente.TabIndex = 128
        '
        'DateTimePickerInicio
        '
        Me.DateTimePickerInicio.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.DateTimePickerInicio.Location = New System.Drawing.Point(66, 133)
        Me.DateTimePickerInicio.Name = "DateTimePickerInicio"
        Me.DateTimePickerInicio.Size = New System.Drawing.Size(65, 19)
        Me.DateTimePickerInicio.TabIndex = 220
        '
        'DateTimePickerNot
        '
        Me.DateTimePickerNot.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.DateTimePickerNot.Location = New System.Drawing.Point(66, 158)
        Me.DateTimePickerNot.Name = "DateTimePickerNot"
        Me.DateTimePickerNot.Size = New System.Drawing.Size(65, 19)
        Me.DateTimePickerNot.TabIndex = 221
        '
        'TextBoxDescrip
        '
        Me.TextBoxDescrip.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxDescrip.Location = New System.Drawing.Point(66, 206)
        Me.TextBoxDescrip.Multiline = True
        Me.TextBoxDescrip.Name = "TextBoxDescrip"
        Me.TextBoxDescrip.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxDescrip.Size = New System.Drawing.Size(170, 32)
        Me.TextBoxDescrip.TabIndex = 222
        '
        'RadioButtonAlmacen
        '
        Me.RadioButtonAlmacen.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButtonAlmacen.Location = New System.Drawing.Point(66, 40)
        Me.RadioButtonAlmacen.Name = "RadioButtonAlmacen"
        Me.RadioButtonAlmacen.Size = New System.Drawing.Size(65, 20)
        Me.RadioButtonAlmacen.TabIndex = 232
        Me.RadioButtonAlmacen.Text = "Almacen"
        '
        'RadioButtonCampo
        '
        Me.RadioButtonCampo.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButtonCampo.Location = New System.Drawing.Point(137, 40)
        Me.RadioButtonCampo.Name = "RadioButtonCampo"
        Me.RadioButtonCampo.Size = New System.Drawing.Size(65, 20)
        Me.RadioButtonCampo.TabIndex = 233
        Me.RadioButtonCampo.Text = "Campo"
        '
        'ComboBoxExpl
        '
        Me.ComboBoxExpl.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxExpl.Items.Add("Autoconsumo                                                                                          A")
        Me.ComboBoxExpl.Items.Add("Mercado Interno                                                                                     I")
        Me.ComboBoxExpl.Items.Add("Mercado Externo                                                                                     E")
        Me.ComboBoxExpl.Items.Add("Industrial                                                                                                 N")
        Me.ComboBoxExpl.Items.Add("Otro                                                                                                        O")
        Me.ComboBoxExpl.Location = New System.Drawing.Point(66, 242)
        Me.ComboBoxExpl.Name = "ComboBoxExpl"
        Me.ComboBoxExpl.Size = New System.Drawing.Size(170, 19)
        Me.ComboBoxExpl.TabIndex = 235
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label14.Location = New System.Drawing.Point(4, 242)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 19)
        Me.Label14.Text = "Explotación"
        '
        'TextBoxNotificador
        '
        Me.TextBoxNotificador.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxNotificador.Location = New System.Drawing.Point(66, 184)
        Me.TextBoxNotificador.Name = "TextBoxNotificador"
        Me.TextBoxNotificador.Size = New System.Drawing.Size(170, 18)
        Me.TextBoxNotificador.TabIndex = 237
        '
        'LabelGrabar
        '
        Me.LabelGrabar.Location = New System.Drawing.Point(152, 142)
        Me.LabelGrabar.Name = "LabelGrabar"
        Me.LabelGrabar.Size = New System.Drawing.Size(50, 20)
        Me.LabelGrabar.Text = "xxx"
        Me.LabelGrabar.Visible = False
        '
        'Notificacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.LabelGrabar)
        Me.Controls.Add(Me.TextBoxNotificador)
        Me.Controls.Add(Me.ComboBoxExpl)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.RadioButtonCampo)
        Me.Controls.Add(Me.RadioButtonAlmacen)
        Me.Controls.Add(Me.TextBoxDescrip)
        Me.Controls.Add(Me.DateTimePickerNot)
        Me.Controls.Add(Me.DateTimePickerInicio)
        Me.Controls.Add(Me.ComboBoxNombreFuente)
        Me.Controls.Add(Me.ComboBoxMedios)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBoxFuente)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBoxPre)
        Me.Controls.Add(Me.TextBoxPro)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label11)
        Me.KeyPreview = True
        Me.Menu = Me.mainMenu1
        Me.Name = "Notificacion"
        Me.Text = "Registro de Notificaciones"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxFuente As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPre As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPro As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMedios As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxNombreFuente As System.Windows.Forms.ComboBox
    Friend WithEvents DateTimePickerInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePickerNot As System.Windows.Forms.DateTimePicker
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents TextBoxDescrip As System.Windows.Forms.TextBox
    Friend WithEvents RadioButtonAlmacen As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonCampo As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBoxExpl As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBoxNotificador As System.Windows.Forms.TextBox
    Friend WithEvents LabelGrabar As System.Windows.Forms.Label
End Class
