<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditarPredio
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
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBoxCodigo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBoxProductor = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBoxCodPre = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBoxNombrePredio = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.CheckBoxNombre = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBoxArea = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.RadioButtonRural = New System.Windows.Forms.RadioButton
        Me.RadioButtonUrbano = New System.Windows.Forms.RadioButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.ComboBoxCondicion = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBoxAltitud = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBoxLatitud = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextBoxLongitud = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBoxUdepartamento = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextBoxUprovincia = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBoxUdistrito = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.RadioButtonPpersonales = New System.Windows.Forms.RadioButton
        Me.RadioButtonPjuridica = New System.Windows.Forms.RadioButton
        Me.Label16 = New System.Windows.Forms.Label
        Me.TextBoxApaterno = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextBoxAmaterno = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TextBoxNombres = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TextBoxDireccion = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.ComboBoxDepartamento = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.ComboBoxProvincia = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.ComboBoxDistrito = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.ComboBoxCCPP = New System.Windows.Forms.ComboBox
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
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(4, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 17)
        Me.Label1.Text = "Cód. Prod."
        '
        'TextBoxCodigo
        '
        Me.TextBoxCodigo.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxCodigo.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCodigo.Location = New System.Drawing.Point(86, 3)
        Me.TextBoxCodigo.Name = "TextBoxCodigo"
        Me.TextBoxCodigo.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxCodigo.TabIndex = 0
        Me.TextBoxCodigo.ReadOnly = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(4, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 17)
        Me.Label2.Text = "Productor"
        '
        'TextBoxProductor
        '
        Me.TextBoxProductor.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxProductor.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxProductor.Location = New System.Drawing.Point(86, 23)
        Me.TextBoxProductor.Name = "TextBoxProductor"
        Me.TextBoxProductor.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxProductor.TabIndex = 1
        Me.TextBoxProductor.ReadOnly = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(4, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 17)
        Me.Label3.Text = "Cód. Predio"
        '
        'TextBoxCodPre
        '
        Me.TextBoxCodPre.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxCodPre.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCodPre.Location = New System.Drawing.Point(86, 43)
        Me.TextBoxCodPre.Name = "TextBoxCodPre"
        Me.TextBoxCodPre.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxCodPre.TabIndex = 2
        Me.TextBoxCodPre.ReadOnly = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(4, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 17)
        Me.Label4.Text = "Nombre"
        '
        'TextBoxNombrePredio
        '
        Me.TextBoxNombrePredio.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxNombrePredio.Location = New System.Drawing.Point(86, 63)
        Me.TextBoxNombrePredio.Name = "TextBoxNombrePredio"
        Me.TextBoxNombrePredio.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxNombrePredio.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(4, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 17)
        Me.Label5.Text = "Con nombre"
        '
        'CheckBoxNombre
        '
        Me.CheckBoxNombre.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBoxNombre.Location = New System.Drawing.Point(86, 83)
        Me.CheckBoxNombre.Name = "CheckBoxNombre"
        Me.CheckBoxNombre.Size = New System.Drawing.Size(134, 20)
        Me.CheckBoxNombre.TabIndex = 4
        Me.CheckBoxNombre.Text = "Con nombre"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(4, 107)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 17)
        Me.Label6.Text = "Área (ha)"
        '
        'TextBoxArea
        '
        Me.TextBoxArea.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxArea.Location = New System.Drawing.Point(86, 105)
        Me.TextBoxArea.Name = "TextBoxArea"
        Me.TextBoxArea.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxArea.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(4, 127)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 17)
        Me.Label7.Text = "Zona"
        '
        'RadioButtonRural
        '
        Me.RadioButtonRural.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButtonRural.Location = New System.Drawing.Point(86, 125)
        Me.RadioButtonRural.Name = "RadioButtonRural"
        Me.RadioButtonRural.Size = New System.Drawing.Size(66, 20)
        Me.RadioButtonRural.TabIndex = 6
        Me.RadioButtonRural.Text = "Rural"
        '
        'RadioButtonUrbano
        '
        Me.RadioButtonUrbano.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButtonUrbano.Location = New System.Drawing.Point(154, 125)
        Me.RadioButtonUrbano.Name = "RadioButtonUrbano"
        Me.RadioButtonUrbano.Size = New System.Drawing.Size(66, 20)
        Me.RadioButtonUrbano.TabIndex = 7
        Me.RadioButtonUrbano.Text = "Urbano"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(4, 149)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 17)
        Me.Label8.Text = "Condición"
        '
        'ComboBoxCondicion
        '
        Me.ComboBoxCondicion.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxCondicion.Items.Add("Propietario")
        Me.ComboBoxCondicion.Items.Add("Arrendatario")
        Me.ComboBoxCondicion.Items.Add("Otro")
        Me.ComboBoxCondicion.Items.Add("Usufructuario")
        Me.ComboBoxCondicion.Location = New System.Drawing.Point(86, 147)
        Me.ComboBoxCondicion.Name = "ComboBoxCondicion"
        Me.ComboBoxCondicion.Size = New System.Drawing.Size(134, 19)
        Me.ComboBoxCondicion.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label9.Location = New System.Drawing.Point(4, 171)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 17)
        Me.Label9.Text = "Altitud"
        '
        'TextBoxAltitud
        '
        Me.TextBoxAltitud.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxAltitud.Location = New System.Drawing.Point(86, 169)
        Me.TextBoxAltitud.Name = "TextBoxAltitud"
        Me.TextBoxAltitud.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxAltitud.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label10.Location = New System.Drawing.Point(4, 191)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 17)
        Me.Label10.Text = "Latitud"
        '
        'TextBoxLatitud
        '
        Me.TextBoxLatitud.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxLatitud.Location = New System.Drawing.Point(86, 189)
        Me.TextBoxLatitud.Name = "TextBoxLatitud"
        Me.TextBoxLatitud.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxLatitud.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.Location = New System.Drawing.Point(4, 211)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 17)
        Me.Label11.Text = "Longitud"
        '
        'TextBoxLongitud
        '
        Me.TextBoxLongitud.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxLongitud.Location = New System.Drawing.Point(86, 209)
        Me.TextBoxLongitud.Name = "TextBoxLongitud"
        Me.TextBoxLongitud.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxLongitud.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label12.Location = New System.Drawing.Point(4, 231)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 17)
        Me.Label12.Text = "Ubic. Dpto."
        '
        'TextBoxUdepartamento
        '
        Me.TextBoxUdepartamento.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxUdepartamento.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxUdepartamento.Location = New System.Drawing.Point(86, 229)
        Me.TextBoxUdepartamento.Name = "TextBoxUdepartamento"
        Me.TextBoxUdepartamento.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxUdepartamento.TabIndex = 12
        Me.TextBoxUdepartamento.ReadOnly = True
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label13.Location = New System.Drawing.Point(4, 251)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 17)
        Me.Label13.Text = "Ubic. Prov."
        '
        'TextBoxUprovincia
        '
        Me.TextBoxUprovincia.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxUprovincia.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxUprovincia.Location = New System.Drawing.Point(86, 249)
        Me.TextBoxUprovincia.Name = "TextBoxUprovincia"
        Me.TextBoxUprovincia.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxUprovincia.TabIndex = 13
        Me.TextBoxUprovincia.ReadOnly = True
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label14.Location = New System.Drawing.Point(4, 271)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 17)
        Me.Label14.Text = "Ubic. Dist."
        '
        'TextBoxUdistrito
        '
        Me.TextBoxUdistrito.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxUdistrito.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxUdistrito.Location = New System.Drawing.Point(86, 269)
        Me.TextBoxUdistrito.Name = "TextBoxUdistrito"
        Me.TextBoxUdistrito.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxUdistrito.TabIndex = 14
        Me.TextBoxUdistrito.ReadOnly = True
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label15.Location = New System.Drawing.Point(4, 291)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 17)
        Me.Label15.Text = "Propietario"
        '
        'RadioButtonPpersonales
        '
        Me.RadioButtonPpersonales.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButtonPpersonales.Location = New System.Drawing.Point(86, 289)
        Me.RadioButtonPpersonales.Name = "RadioButtonPpersonales"
        Me.RadioButtonPpersonales.Size = New System.Drawing.Size(66, 20)
        Me.RadioButtonPpersonales.TabIndex = 15
        Me.RadioButtonPpersonales.Text = "Natural"
        '
        'RadioButtonPjuridica
        '
        Me.RadioButtonPjuridica.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButtonPjuridica.Location = New System.Drawing.Point(154, 289)
        Me.RadioButtonPjuridica.Name = "RadioButtonPjuridica"
        Me.RadioButtonPjuridica.Size = New System.Drawing.Size(66, 20)
        Me.RadioButtonPjuridica.TabIndex = 16
        Me.RadioButtonPjuridica.Text = "Jurídica"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label16.Location = New System.Drawing.Point(4, 313)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 17)
        Me.Label16.Text = "Ap. Paterno"
        '
        'TextBoxApaterno
        '
        Me.TextBoxApaterno.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxApaterno.Location = New System.Drawing.Point(86, 311)
        Me.TextBoxApaterno.Name = "TextBoxApaterno"
        Me.TextBoxApaterno.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxApaterno.TabIndex = 17
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label17.Location = New System.Drawing.Point(4, 333)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 17)
        Me.Label17.Text = "Ap. Materno"
        '
        'TextBoxAmaterno
        '
        Me.TextBoxAmaterno.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxAmaterno.Location = New System.Drawing.Point(86, 331)
        Me.TextBoxAmaterno.Name = "TextBoxAmaterno"
        Me.TextBoxAmaterno.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxAmaterno.TabIndex = 18
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label18.Location = New System.Drawing.Point(4, 353)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(80, 17)
        Me.Label18.Text = "Nombres"
        '
        'TextBoxNombres
        '
        Me.TextBoxNombres.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxNombres.Location = New System.Drawing.Point(86, 351)
        Me.TextBoxNombres.Name = "TextBoxNombres"
        Me.TextBoxNombres.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxNombres.TabIndex = 19
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label19.Location = New System.Drawing.Point(4, 373)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(80, 17)
        Me.Label19.Text = "Dirección"
        '
        'TextBoxDireccion
        '
        Me.TextBoxDireccion.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxDireccion.Location = New System.Drawing.Point(86, 371)
        Me.TextBoxDireccion.Name = "TextBoxDireccion"
        Me.TextBoxDireccion.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxDireccion.TabIndex = 20
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label20.Location = New System.Drawing.Point(4, 393)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 17)
        Me.Label20.Text = "Departamento"
        '
        'ComboBoxDepartamento
        '
        Me.ComboBoxDepartamento.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxDepartamento.Location = New System.Drawing.Point(86, 391)
        Me.ComboBoxDepartamento.Name = "ComboBoxDepartamento"
        Me.ComboBoxDepartamento.Size = New System.Drawing.Size(134, 19)
        Me.ComboBoxDepartamento.TabIndex = 21
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label21.Location = New System.Drawing.Point(4, 415)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(80, 17)
        Me.Label21.Text = "Provincia"
        '
        'ComboBoxProvincia
        '
        Me.ComboBoxProvincia.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxProvincia.Location = New System.Drawing.Point(86, 413)
        Me.ComboBoxProvincia.Name = "ComboBoxProvincia"
        Me.ComboBoxProvincia.Size = New System.Drawing.Size(134, 19)
        Me.ComboBoxProvincia.TabIndex = 22
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label22.Location = New System.Drawing.Point(4, 437)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(80, 17)
        Me.Label22.Text = "Distrito"
        '
        'ComboBoxDistrito
        '
        Me.ComboBoxDistrito.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxDistrito.Location = New System.Drawing.Point(86, 435)
        Me.ComboBoxDistrito.Name = "ComboBoxDistrito"
        Me.ComboBoxDistrito.Size = New System.Drawing.Size(134, 19)
        Me.ComboBoxDistrito.TabIndex = 23
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label23.Location = New System.Drawing.Point(4, 459)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(80, 17)
        Me.Label23.Text = "Centro Pob."
        '
        'ComboBoxCCPP
        '
        Me.ComboBoxCCPP.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxCCPP.Location = New System.Drawing.Point(86, 457)
        Me.ComboBoxCCPP.Name = "ComboBoxCCPP"
        Me.ComboBoxCCPP.Size = New System.Drawing.Size(134, 19)
        Me.ComboBoxCCPP.TabIndex = 24
        '
        'EditarPredio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.ComboBoxCCPP)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.ComboBoxDistrito)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.ComboBoxProvincia)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.ComboBoxDepartamento)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.TextBoxDireccion)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.TextBoxNombres)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TextBoxAmaterno)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TextBoxApaterno)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.RadioButtonPjuridica)
        Me.Controls.Add(Me.RadioButtonPpersonales)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TextBoxUdistrito)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TextBoxUprovincia)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TextBoxUdepartamento)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TextBoxLongitud)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TextBoxLatitud)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TextBoxAltitud)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ComboBoxCondicion)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.RadioButtonUrbano)
        Me.Controls.Add(Me.RadioButtonRural)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBoxArea)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CheckBoxNombre)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBoxNombrePredio)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBoxCodPre)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBoxProductor)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBoxCodigo)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.mainMenu1
        Me.Name = "EditarPredio"
        Me.Text = "Predio"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxProductor As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCodPre As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxNombrePredio As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxNombre As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBoxArea As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonRural As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonUrbano As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCondicion As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAltitud As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBoxLatitud As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBoxLongitud As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBoxUdepartamento As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBoxUprovincia As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBoxUdistrito As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonPpersonales As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonPjuridica As System.Windows.Forms.RadioButton
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBoxApaterno As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAmaterno As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBoxNombres As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBoxDireccion As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDepartamento As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxProvincia As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDistrito As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCCPP As System.Windows.Forms.ComboBox

End Class
