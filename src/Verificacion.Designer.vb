<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Verificacion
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
        Me.TextBoxPre = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBoxNot = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBoxCodVeri = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBoxVerificador = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.DateTimePickerVeri = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBoxDescrip = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextBoxCodCultAf = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBoxCultAfec = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ComboBoxVariedad = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.DateTimePickerSiem = New System.Windows.Forms.DateTimePicker
        Me.Label11 = New System.Windows.Forms.Label
        Me.ComboBoxFen = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBoxAreaT = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextBoxAfecA = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBoxInf = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TextBoxObser = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TextBoxCodPla = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextBoxPlaga = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.ComboBoxOrgano = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TextBoxMedioPlaga = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.ComboBoxMedida = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.ComboBoxTecnologia = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.RadioButtonVSAS = New System.Windows.Forms.RadioButton
        Me.RadioButtonVSAN = New System.Windows.Forms.RadioButton
        Me.Label23 = New System.Windows.Forms.Label
        Me.TextBoxVSAA = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.ComboBoxVSTipo = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.TextBoxVSObs = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.ComboBoxDCMF = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.DateTimePickerMF = New System.Windows.Forms.DateTimePicker
        Me.Label28 = New System.Windows.Forms.Label
        Me.TextBoxCDObs = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.TextBoxCDcultCir = New System.Windows.Forms.TextBox
        Me.LabelGrabar = New System.Windows.Forms.Label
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
        Me.Label1.Text = "Predio"
        '
        'TextBoxPre
        '
        Me.TextBoxPre.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxPre.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxPre.Location = New System.Drawing.Point(86, 3)
        Me.TextBoxPre.Name = "TextBoxPre"
        Me.TextBoxPre.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxPre.TabIndex = 0
        Me.TextBoxPre.ReadOnly = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(4, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 17)
        Me.Label2.Text = "Notificación"
        '
        'TextBoxNot
        '
        Me.TextBoxNot.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxNot.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxNot.Location = New System.Drawing.Point(86, 23)
        Me.TextBoxNot.Name = "TextBoxNot"
        Me.TextBoxNot.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxNot.TabIndex = 1
        Me.TextBoxNot.ReadOnly = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(4, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 17)
        Me.Label3.Text = "Cód. Verif."
        '
        'TextBoxCodVeri
        '
        Me.TextBoxCodVeri.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCodVeri.Location = New System.Drawing.Point(86, 43)
        Me.TextBoxCodVeri.Name = "TextBoxCodVeri"
        Me.TextBoxCodVeri.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxCodVeri.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(4, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 17)
        Me.Label4.Text = "Verificador"
        '
        'TextBoxVerificador
        '
        Me.TextBoxVerificador.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxVerificador.Location = New System.Drawing.Point(86, 63)
        Me.TextBoxVerificador.Name = "TextBoxVerificador"
        Me.TextBoxVerificador.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxVerificador.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(4, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 17)
        Me.Label5.Text = "Fecha Verif."
        '
        'DateTimePickerVeri
        '
        Me.DateTimePickerVeri.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.DateTimePickerVeri.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePickerVeri.Location = New System.Drawing.Point(86, 83)
        Me.DateTimePickerVeri.Name = "DateTimePickerVeri"
        Me.DateTimePickerVeri.Size = New System.Drawing.Size(134, 22)
        Me.DateTimePickerVeri.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(4, 109)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 17)
        Me.Label6.Text = "Descrip."
        '
        'TextBoxDescrip
        '
        Me.TextBoxDescrip.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxDescrip.Location = New System.Drawing.Point(86, 107)
        Me.TextBoxDescrip.Name = "TextBoxDescrip"
        Me.TextBoxDescrip.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxDescrip.TabIndex = 5
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.Location = New System.Drawing.Point(86, 127)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(134, 20)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Cultivo..."
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(4, 153)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 17)
        Me.Label7.Text = "Cód. Cultivo"
        '
        'TextBoxCodCultAf
        '
        Me.TextBoxCodCultAf.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxCodCultAf.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCodCultAf.Location = New System.Drawing.Point(86, 151)
        Me.TextBoxCodCultAf.Name = "TextBoxCodCultAf"
        Me.TextBoxCodCultAf.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxCodCultAf.TabIndex = 7
        Me.TextBoxCodCultAf.ReadOnly = True
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(4, 173)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 17)
        Me.Label8.Text = "Cultivo"
        '
        'TextBoxCultAfec
        '
        Me.TextBoxCultAfec.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxCultAfec.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCultAfec.Location = New System.Drawing.Point(86, 171)
        Me.TextBoxCultAfec.Name = "TextBoxCultAfec"
        Me.TextBoxCultAfec.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxCultAfec.TabIndex = 8
        Me.TextBoxCultAfec.ReadOnly = True
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label9.Location = New System.Drawing.Point(4, 193)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 17)
        Me.Label9.Text = "Variedad"
        '
        'ComboBoxVariedad
        '
        Me.ComboBoxVariedad.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxVariedad.Location = New System.Drawing.Point(86, 191)
        Me.ComboBoxVariedad.Name = "ComboBoxVariedad"
        Me.ComboBoxVariedad.Size = New System.Drawing.Size(134, 19)
        Me.ComboBoxVariedad.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label10.Location = New System.Drawing.Point(4, 215)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 17)
        Me.Label10.Text = "Fech. Siembra"
        '
        'DateTimePickerSiem
        '
        Me.DateTimePickerSiem.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.DateTimePickerSiem.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePickerSiem.Location = New System.Drawing.Point(86, 213)
        Me.DateTimePickerSiem.Name = "DateTimePickerSiem"
        Me.DateTimePickerSiem.Size = New System.Drawing.Size(134, 22)
        Me.DateTimePickerSiem.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.Location = New System.Drawing.Point(4, 239)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 17)
        Me.Label11.Text = "Fenología"
        '
        'ComboBoxFen
        '
        Me.ComboBoxFen.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxFen.Location = New System.Drawing.Point(86, 237)
        Me.ComboBoxFen.Name = "ComboBoxFen"
        Me.ComboBoxFen.Size = New System.Drawing.Size(134, 19)
        Me.ComboBoxFen.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label12.Location = New System.Drawing.Point(4, 261)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 17)
        Me.Label12.Text = "Área total"
        '
        'TextBoxAreaT
        '
        Me.TextBoxAreaT.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxAreaT.Location = New System.Drawing.Point(86, 259)
        Me.TextBoxAreaT.Name = "TextBoxAreaT"
        Me.TextBoxAreaT.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxAreaT.TabIndex = 12
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label13.Location = New System.Drawing.Point(4, 281)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 17)
        Me.Label13.Text = "Área afect."
        '
        'TextBoxAfecA
        '
        Me.TextBoxAfecA.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxAfecA.Location = New System.Drawing.Point(86, 279)
        Me.TextBoxAfecA.Name = "TextBoxAfecA"
        Me.TextBoxAfecA.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxAfecA.TabIndex = 13
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label14.Location = New System.Drawing.Point(4, 301)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 17)
        Me.Label14.Text = "Infestación"
        '
        'TextBoxInf
        '
        Me.TextBoxInf.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxInf.Location = New System.Drawing.Point(86, 299)
        Me.TextBoxInf.Name = "TextBoxInf"
        Me.TextBoxInf.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxInf.TabIndex = 14
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label15.Location = New System.Drawing.Point(4, 321)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 17)
        Me.Label15.Text = "Obs. Cultivo"
        '
        'TextBoxObser
        '
        Me.TextBoxObser.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxObser.Location = New System.Drawing.Point(86, 319)
        Me.TextBoxObser.Name = "TextBoxObser"
        Me.TextBoxObser.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxObser.TabIndex = 15
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label16.Location = New System.Drawing.Point(4, 341)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 17)
        Me.Label16.Text = "Cód. Plaga"
        '
        'TextBoxCodPla
        '
        Me.TextBoxCodPla.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCodPla.Location = New System.Drawing.Point(86, 339)
        Me.TextBoxCodPla.Name = "TextBoxCodPla"
        Me.TextBoxCodPla.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxCodPla.TabIndex = 16
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label17.Location = New System.Drawing.Point(4, 361)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 17)
        Me.Label17.Text = "Plaga"
        '
        'TextBoxPlaga
        '
        Me.TextBoxPlaga.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxPlaga.Location = New System.Drawing.Point(86, 359)
        Me.TextBoxPlaga.Name = "TextBoxPlaga"
        Me.TextBoxPlaga.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxPlaga.TabIndex = 17
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label18.Location = New System.Drawing.Point(4, 381)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(80, 17)
        Me.Label18.Text = "Órgano"
        '
        'ComboBoxOrgano
        '
        Me.ComboBoxOrgano.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxOrgano.Items.Add("Hoja                                                        01")
        Me.ComboBoxOrgano.Items.Add("Tallo                                                       02")
        Me.ComboBoxOrgano.Items.Add("Fruto                                                       03")
        Me.ComboBoxOrgano.Items.Add("Raíz                                                        04")
        Me.ComboBoxOrgano.Items.Add("Flor                                                        05")
        Me.ComboBoxOrgano.Location = New System.Drawing.Point(86, 379)
        Me.ComboBoxOrgano.Name = "ComboBoxOrgano"
        Me.ComboBoxOrgano.Size = New System.Drawing.Size(134, 19)
        Me.ComboBoxOrgano.TabIndex = 18
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label19.Location = New System.Drawing.Point(4, 403)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(80, 17)
        Me.Label19.Text = "Medio Plaga"
        '
        'TextBoxMedioPlaga
        '
        Me.TextBoxMedioPlaga.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxMedioPlaga.Location = New System.Drawing.Point(86, 401)
        Me.TextBoxMedioPlaga.Name = "TextBoxMedioPlaga"
        Me.TextBoxMedioPlaga.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxMedioPlaga.TabIndex = 19
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label20.Location = New System.Drawing.Point(4, 423)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 17)
        Me.Label20.Text = "Medida"
        '
        'ComboBoxMedida
        '
        Me.ComboBoxMedida.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxMedida.Items.Add("Control cultural                                            01")
        Me.ComboBoxMedida.Items.Add("Control químico                                             02")
        Me.ComboBoxMedida.Items.Add("Control biológico                                           03")
        Me.ComboBoxMedida.Items.Add("Control etológico                                           04")
        Me.ComboBoxMedida.Location = New System.Drawing.Point(86, 421)
        Me.ComboBoxMedida.Name = "ComboBoxMedida"
        Me.ComboBoxMedida.Size = New System.Drawing.Size(134, 19)
        Me.ComboBoxMedida.TabIndex = 20
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label21.Location = New System.Drawing.Point(4, 445)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(80, 17)
        Me.Label21.Text = "Tecnología"
        '
        'ComboBoxTecnologia
        '
        Me.ComboBoxTecnologia.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxTecnologia.Items.Add("Alta")
        Me.ComboBoxTecnologia.Items.Add("Media")
        Me.ComboBoxTecnologia.Items.Add("Baja")
        Me.ComboBoxTecnologia.Location = New System.Drawing.Point(86, 443)
        Me.ComboBoxTecnologia.Name = "ComboBoxTecnologia"
        Me.ComboBoxTecnologia.Size = New System.Drawing.Size(134, 19)
        Me.ComboBoxTecnologia.TabIndex = 21
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label22.Location = New System.Drawing.Point(4, 467)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(80, 17)
        Me.Label22.Text = "Vigilancia"
        '
        'RadioButtonVSAS
        '
        Me.RadioButtonVSAS.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButtonVSAS.Location = New System.Drawing.Point(86, 465)
        Me.RadioButtonVSAS.Name = "RadioButtonVSAS"
        Me.RadioButtonVSAS.Size = New System.Drawing.Size(66, 20)
        Me.RadioButtonVSAS.TabIndex = 22
        Me.RadioButtonVSAS.Text = "Sí"
        '
        'RadioButtonVSAN
        '
        Me.RadioButtonVSAN.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButtonVSAN.Location = New System.Drawing.Point(154, 465)
        Me.RadioButtonVSAN.Name = "RadioButtonVSAN"
        Me.RadioButtonVSAN.Size = New System.Drawing.Size(66, 20)
        Me.RadioButtonVSAN.TabIndex = 23
        Me.RadioButtonVSAN.Text = "No"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label23.Location = New System.Drawing.Point(4, 489)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(80, 17)
        Me.Label23.Text = "Área Vig."
        '
        'TextBoxVSAA
        '
        Me.TextBoxVSAA.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxVSAA.Location = New System.Drawing.Point(86, 487)
        Me.TextBoxVSAA.Name = "TextBoxVSAA"
        Me.TextBoxVSAA.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxVSAA.TabIndex = 24
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label24.Location = New System.Drawing.Point(4, 509)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(80, 17)
        Me.Label24.Text = "Tipo Vig."
        '
        'ComboBoxVSTipo
        '
        Me.ComboBoxVSTipo.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxVSTipo.Items.Add("Área")
        Me.ComboBoxVSTipo.Items.Add("Puntual")
        Me.ComboBoxVSTipo.Location = New System.Drawing.Point(86, 507)
        Me.ComboBoxVSTipo.Name = "ComboBoxVSTipo"
        Me.ComboBoxVSTipo.Size = New System.Drawing.Size(134, 19)
        Me.ComboBoxVSTipo.TabIndex = 25
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label25.Location = New System.Drawing.Point(4, 531)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(80, 17)
        Me.Label25.Text = "Obs. Vig."
        '
        'TextBoxVSObs
        '
        Me.TextBoxVSObs.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxVSObs.Location = New System.Drawing.Point(86, 529)
        Me.TextBoxVSObs.Name = "TextBoxVSObs"
        Me.TextBoxVSObs.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxVSObs.TabIndex = 26
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label26.Location = New System.Drawing.Point(4, 551)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(80, 17)
        Me.Label26.Text = "Medida Fit."
        '
        'ComboBoxDCMF
        '
        Me.ComboBoxDCMF.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxDCMF.Items.Add("Sí")
        Me.ComboBoxDCMF.Items.Add("No")
        Me.ComboBoxDCMF.Location = New System.Drawing.Point(86, 549)
        Me.ComboBoxDCMF.Name = "ComboBoxDCMF"
        Me.ComboBoxDCMF.Size = New System.Drawing.Size(134, 19)
        Me.ComboBoxDCMF.TabIndex = 27
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label27.Location = New System.Drawing.Point(4, 573)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(80, 17)
        Me.Label27.Text = "Fecha M.F."
        '
        'DateTimePickerMF
        '
        Me.DateTimePickerMF.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.DateTimePickerMF.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePickerMF.Location = New System.Drawing.Point(86, 571)
        Me.DateTimePickerMF.Name = "DateTimePickerMF"
        Me.DateTimePickerMF.Size = New System.Drawing.Size(134, 22)
        Me.DateTimePickerMF.TabIndex = 28
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label28.Location = New System.Drawing.Point(4, 597)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(80, 17)
        Me.Label28.Text = "Obs. M.F."
        '
        'TextBoxCDObs
        '
        Me.TextBoxCDObs.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCDObs.Location = New System.Drawing.Point(86, 595)
        Me.TextBoxCDObs.Name = "TextBoxCDObs"
        Me.TextBoxCDObs.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxCDObs.TabIndex = 29
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label29.Location = New System.Drawing.Point(4, 617)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(80, 17)
        Me.Label29.Text = "Cult. Circ."
        '
        'TextBoxCDcultCir
        '
        Me.TextBoxCDcultCir.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCDcultCir.Location = New System.Drawing.Point(86, 615)
        Me.TextBoxCDcultCir.Name = "TextBoxCDcultCir"
        Me.TextBoxCDcultCir.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxCDcultCir.TabIndex = 30
        '
        'LabelGrabar
        '
        Me.LabelGrabar.Location = New System.Drawing.Point(150, 3)
        Me.LabelGrabar.Name = "LabelGrabar"
        Me.LabelGrabar.Size = New System.Drawing.Size(50, 20)
        Me.LabelGrabar.Text = "xxx"
        Me.LabelGrabar.Visible = False
        '
        'Verificacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.LabelGrabar)
        Me.Controls.Add(Me.TextBoxCDcultCir)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.TextBoxCDObs)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.DateTimePickerMF)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.ComboBoxDCMF)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.TextBoxVSObs)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.ComboBoxVSTipo)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.TextBoxVSAA)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.RadioButtonVSAN)
        Me.Controls.Add(Me.RadioButtonVSAS)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.ComboBoxTecnologia)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.ComboBoxMedida)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.TextBoxMedioPlaga)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.ComboBoxOrgano)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TextBoxPlaga)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TextBoxCodPla)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TextBoxObser)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TextBoxInf)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TextBoxAfecA)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TextBoxAreaT)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.ComboBoxFen)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.DateTimePickerSiem)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.ComboBoxVariedad)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TextBoxCultAfec)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextBoxCodCultAf)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBoxDescrip)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.DateTimePickerVeri)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBoxVerificador)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBoxCodVeri)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBoxNot)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBoxPre)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.mainMenu1
        Me.Name = "Verificacion"
        Me.Text = "Registro Verificación"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPre As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxNot As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCodVeri As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxVerificador As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerVeri As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBoxDescrip As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCodCultAf As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCultAfec As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxVariedad As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerSiem As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxFen As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAreaT As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAfecA As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBoxInf As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBoxObser As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCodPla As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPlaga As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxOrgano As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBoxMedioPlaga As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMedida As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTecnologia As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonVSAS As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonVSAN As System.Windows.Forms.RadioButton
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBoxVSAA As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxVSTipo As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TextBoxVSObs As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDCMF As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerMF As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCDObs As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCDcultCir As System.Windows.Forms.TextBox
    Friend WithEvents LabelGrabar As System.Windows.Forms.Label

End Class
