<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrediosCultivo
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
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBoxCodCul = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBoxNomCul = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBoxFenCul = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboBoxCultivar = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBoxArea = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComboBoxNivel = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ComboBoxExplot = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBoxObs = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBoxCodCulAnt = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBoxCulAnt = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextBoxFenCulAnt = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.ComboBoxCultivarAnte = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextBoxCAaño = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBoxCAperiodo = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TextBoxCAobs = New System.Windows.Forms.TextBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.TextBoxCodCulCir1 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextBoxCulCir1 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TextBoxFenCulCir1 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.ComboBoxCultivarCir1 = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.TextBoxArea1 = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.TextBoxCodCulCir2 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TextBoxCulCir2 = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.TextBoxFenCulCir2 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.ComboBoxCultivarCir2 = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.TextBoxArea2 = New System.Windows.Forms.TextBox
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
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.Location = New System.Drawing.Point(86, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(134, 20)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Cultivo Principal"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(4, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 17)
        Me.Label1.Text = "Código"
        '
        'TextBoxCodCul
        '
        Me.TextBoxCodCul.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxCodCul.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCodCul.Location = New System.Drawing.Point(86, 27)
        Me.TextBoxCodCul.Name = "TextBoxCodCul"
        Me.TextBoxCodCul.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxCodCul.TabIndex = 1
        Me.TextBoxCodCul.ReadOnly = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(4, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 17)
        Me.Label2.Text = "Cultivo"
        '
        'TextBoxNomCul
        '
        Me.TextBoxNomCul.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxNomCul.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxNomCul.Location = New System.Drawing.Point(86, 47)
        Me.TextBoxNomCul.Name = "TextBoxNomCul"
        Me.TextBoxNomCul.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxNomCul.TabIndex = 2
        Me.TextBoxNomCul.ReadOnly = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(4, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 17)
        Me.Label3.Text = "Perfil Fen."
        '
        'TextBoxFenCul
        '
        Me.TextBoxFenCul.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxFenCul.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxFenCul.Location = New System.Drawing.Point(86, 67)
        Me.TextBoxFenCul.Name = "TextBoxFenCul"
        Me.TextBoxFenCul.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxFenCul.TabIndex = 3
        Me.TextBoxFenCul.ReadOnly = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(4, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 17)
        Me.Label4.Text = "Cultivar"
        '
        'ComboBoxCultivar
        '
        Me.ComboBoxCultivar.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxCultivar.Location = New System.Drawing.Point(86, 87)
        Me.ComboBoxCultivar.Name = "ComboBoxCultivar"
        Me.ComboBoxCultivar.Size = New System.Drawing.Size(134, 19)
        Me.ComboBoxCultivar.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(4, 111)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 17)
        Me.Label5.Text = "Área (ha)"
        '
        'TextBoxArea
        '
        Me.TextBoxArea.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxArea.Location = New System.Drawing.Point(86, 109)
        Me.TextBoxArea.Name = "TextBoxArea"
        Me.TextBoxArea.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxArea.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(4, 131)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 17)
        Me.Label6.Text = "Nivel"
        '
        'ComboBoxNivel
        '
        Me.ComboBoxNivel.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxNivel.Items.Add("B Bajo")
        Me.ComboBoxNivel.Items.Add("M Medio")
        Me.ComboBoxNivel.Items.Add("A Alto")
        Me.ComboBoxNivel.Location = New System.Drawing.Point(86, 129)
        Me.ComboBoxNivel.Name = "ComboBoxNivel"
        Me.ComboBoxNivel.Size = New System.Drawing.Size(134, 19)
        Me.ComboBoxNivel.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(4, 153)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 17)
        Me.Label7.Text = "Explotación"
        '
        'ComboBoxExplot
        '
        Me.ComboBoxExplot.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxExplot.Items.Add("Autoconsumo                                                 A")
        Me.ComboBoxExplot.Items.Add("Mercado Interno                                             I")
        Me.ComboBoxExplot.Items.Add("Mercado Externo                                             E")
        Me.ComboBoxExplot.Items.Add("Industrial                                                  N")
        Me.ComboBoxExplot.Items.Add("Otro                                                        O")
        Me.ComboBoxExplot.Location = New System.Drawing.Point(86, 151)
        Me.ComboBoxExplot.Name = "ComboBoxExplot"
        Me.ComboBoxExplot.Size = New System.Drawing.Size(134, 19)
        Me.ComboBoxExplot.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(4, 175)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 17)
        Me.Label8.Text = "Obs."
        '
        'TextBoxObs
        '
        Me.TextBoxObs.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxObs.Location = New System.Drawing.Point(86, 173)
        Me.TextBoxObs.Name = "TextBoxObs"
        Me.TextBoxObs.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxObs.TabIndex = 8
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Button2.Location = New System.Drawing.Point(86, 193)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(134, 20)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "Cultivo Anterior"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label9.Location = New System.Drawing.Point(4, 219)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 17)
        Me.Label9.Text = "Código"
        '
        'TextBoxCodCulAnt
        '
        Me.TextBoxCodCulAnt.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxCodCulAnt.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCodCulAnt.Location = New System.Drawing.Point(86, 217)
        Me.TextBoxCodCulAnt.Name = "TextBoxCodCulAnt"
        Me.TextBoxCodCulAnt.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxCodCulAnt.TabIndex = 10
        Me.TextBoxCodCulAnt.ReadOnly = True
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label10.Location = New System.Drawing.Point(4, 239)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 17)
        Me.Label10.Text = "Cultivo"
        '
        'TextBoxCulAnt
        '
        Me.TextBoxCulAnt.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxCulAnt.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCulAnt.Location = New System.Drawing.Point(86, 237)
        Me.TextBoxCulAnt.Name = "TextBoxCulAnt"
        Me.TextBoxCulAnt.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxCulAnt.TabIndex = 11
        Me.TextBoxCulAnt.ReadOnly = True
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.Location = New System.Drawing.Point(4, 259)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 17)
        Me.Label11.Text = "Perfil Fen."
        '
        'TextBoxFenCulAnt
        '
        Me.TextBoxFenCulAnt.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxFenCulAnt.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxFenCulAnt.Location = New System.Drawing.Point(86, 257)
        Me.TextBoxFenCulAnt.Name = "TextBoxFenCulAnt"
        Me.TextBoxFenCulAnt.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxFenCulAnt.TabIndex = 12
        Me.TextBoxFenCulAnt.ReadOnly = True
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label12.Location = New System.Drawing.Point(4, 279)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 17)
        Me.Label12.Text = "Cultivar"
        '
        'ComboBoxCultivarAnte
        '
        Me.ComboBoxCultivarAnte.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxCultivarAnte.Location = New System.Drawing.Point(86, 277)
        Me.ComboBoxCultivarAnte.Name = "ComboBoxCultivarAnte"
        Me.ComboBoxCultivarAnte.Size = New System.Drawing.Size(134, 19)
        Me.ComboBoxCultivarAnte.TabIndex = 13
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label13.Location = New System.Drawing.Point(4, 301)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 17)
        Me.Label13.Text = "Año"
        '
        'TextBoxCAaño
        '
        Me.TextBoxCAaño.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxCAaño.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCAaño.Location = New System.Drawing.Point(86, 299)
        Me.TextBoxCAaño.Name = "TextBoxCAaño"
        Me.TextBoxCAaño.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxCAaño.TabIndex = 14
        Me.TextBoxCAaño.ReadOnly = True
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label14.Location = New System.Drawing.Point(4, 321)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 17)
        Me.Label14.Text = "Periodo"
        '
        'TextBoxCAperiodo
        '
        Me.TextBoxCAperiodo.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxCAperiodo.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCAperiodo.Location = New System.Drawing.Point(86, 319)
        Me.TextBoxCAperiodo.Name = "TextBoxCAperiodo"
        Me.TextBoxCAperiodo.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxCAperiodo.TabIndex = 15
        Me.TextBoxCAperiodo.ReadOnly = True
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label15.Location = New System.Drawing.Point(4, 341)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 17)
        Me.Label15.Text = "Obs."
        '
        'TextBoxCAobs
        '
        Me.TextBoxCAobs.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxCAobs.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCAobs.Location = New System.Drawing.Point(86, 339)
        Me.TextBoxCAobs.Name = "TextBoxCAobs"
        Me.TextBoxCAobs.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxCAobs.TabIndex = 16
        Me.TextBoxCAobs.ReadOnly = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Button3.Location = New System.Drawing.Point(86, 359)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(134, 20)
        Me.Button3.TabIndex = 17
        Me.Button3.Text = "Cultivo Circundante 1"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label16.Location = New System.Drawing.Point(4, 385)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 17)
        Me.Label16.Text = "Código"
        '
        'TextBoxCodCulCir1
        '
        Me.TextBoxCodCulCir1.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxCodCulCir1.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCodCulCir1.Location = New System.Drawing.Point(86, 383)
        Me.TextBoxCodCulCir1.Name = "TextBoxCodCulCir1"
        Me.TextBoxCodCulCir1.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxCodCulCir1.TabIndex = 18
        Me.TextBoxCodCulCir1.ReadOnly = True
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label17.Location = New System.Drawing.Point(4, 405)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 17)
        Me.Label17.Text = "Cultivo"
        '
        'TextBoxCulCir1
        '
        Me.TextBoxCulCir1.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxCulCir1.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCulCir1.Location = New System.Drawing.Point(86, 403)
        Me.TextBoxCulCir1.Name = "TextBoxCulCir1"
        Me.TextBoxCulCir1.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxCulCir1.TabIndex = 19
        Me.TextBoxCulCir1.ReadOnly = True
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label18.Location = New System.Drawing.Point(4, 425)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(80, 17)
        Me.Label18.Text = "Perfil Fen."
        '
        'TextBoxFenCulCir1
        '
        Me.TextBoxFenCulCir1.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxFenCulCir1.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxFenCulCir1.Location = New System.Drawing.Point(86, 423)
        Me.TextBoxFenCulCir1.Name = "TextBoxFenCulCir1"
        Me.TextBoxFenCulCir1.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxFenCulCir1.TabIndex = 20
        Me.TextBoxFenCulCir1.ReadOnly = True
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label19.Location = New System.Drawing.Point(4, 445)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(80, 17)
        Me.Label19.Text = "Cultivar"
        '
        'ComboBoxCultivarCir1
        '
        Me.ComboBoxCultivarCir1.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxCultivarCir1.Location = New System.Drawing.Point(86, 443)
        Me.ComboBoxCultivarCir1.Name = "ComboBoxCultivarCir1"
        Me.ComboBoxCultivarCir1.Size = New System.Drawing.Size(134, 19)
        Me.ComboBoxCultivarCir1.TabIndex = 21
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label20.Location = New System.Drawing.Point(4, 467)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 17)
        Me.Label20.Text = "Área (ha)"
        '
        'TextBoxArea1
        '
        Me.TextBoxArea1.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxArea1.Location = New System.Drawing.Point(86, 465)
        Me.TextBoxArea1.Name = "TextBoxArea1"
        Me.TextBoxArea1.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxArea1.TabIndex = 22
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Button4.Location = New System.Drawing.Point(86, 485)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(134, 20)
        Me.Button4.TabIndex = 23
        Me.Button4.Text = "Cultivo Circundante 2"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label21.Location = New System.Drawing.Point(4, 511)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(80, 17)
        Me.Label21.Text = "Código"
        '
        'TextBoxCodCulCir2
        '
        Me.TextBoxCodCulCir2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxCodCulCir2.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCodCulCir2.Location = New System.Drawing.Point(86, 509)
        Me.TextBoxCodCulCir2.Name = "TextBoxCodCulCir2"
        Me.TextBoxCodCulCir2.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxCodCulCir2.TabIndex = 24
        Me.TextBoxCodCulCir2.ReadOnly = True
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label22.Location = New System.Drawing.Point(4, 531)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(80, 17)
        Me.Label22.Text = "Cultivo"
        '
        'TextBoxCulCir2
        '
        Me.TextBoxCulCir2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxCulCir2.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCulCir2.Location = New System.Drawing.Point(86, 529)
        Me.TextBoxCulCir2.Name = "TextBoxCulCir2"
        Me.TextBoxCulCir2.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxCulCir2.TabIndex = 25
        Me.TextBoxCulCir2.ReadOnly = True
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label23.Location = New System.Drawing.Point(4, 551)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(80, 17)
        Me.Label23.Text = "Perfil Fen."
        '
        'TextBoxFenCulCir2
        '
        Me.TextBoxFenCulCir2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxFenCulCir2.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxFenCulCir2.Location = New System.Drawing.Point(86, 549)
        Me.TextBoxFenCulCir2.Name = "TextBoxFenCulCir2"
        Me.TextBoxFenCulCir2.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxFenCulCir2.TabIndex = 26
        Me.TextBoxFenCulCir2.ReadOnly = True
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label24.Location = New System.Drawing.Point(4, 571)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(80, 17)
        Me.Label24.Text = "Cultivar"
        '
        'ComboBoxCultivarCir2
        '
        Me.ComboBoxCultivarCir2.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxCultivarCir2.Location = New System.Drawing.Point(86, 569)
        Me.ComboBoxCultivarCir2.Name = "ComboBoxCultivarCir2"
        Me.ComboBoxCultivarCir2.Size = New System.Drawing.Size(134, 19)
        Me.ComboBoxCultivarCir2.TabIndex = 27
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label25.Location = New System.Drawing.Point(4, 593)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(80, 17)
        Me.Label25.Text = "Área (ha)"
        '
        'TextBoxArea2
        '
        Me.TextBoxArea2.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxArea2.Location = New System.Drawing.Point(86, 591)
        Me.TextBoxArea2.Name = "TextBoxArea2"
        Me.TextBoxArea2.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxArea2.TabIndex = 28
        '
        'LabelGrabar
        '
        Me.LabelGrabar.Location = New System.Drawing.Point(150, 3)
        Me.LabelGrabar.Name = "LabelGrabar"
        Me.LabelGrabar.Size = New System.Drawing.Size(50, 20)
        Me.LabelGrabar.Text = "xxx"
        Me.LabelGrabar.Visible = False
        '
        'PrediosCultivo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.LabelGrabar)
        Me.Controls.Add(Me.TextBoxArea2)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.ComboBoxCultivarCir2)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.TextBoxFenCulCir2)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.TextBoxCulCir2)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.TextBoxCodCulCir2)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.TextBoxArea1)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.ComboBoxCultivarCir1)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.TextBoxFenCulCir1)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TextBoxCulCir1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TextBoxCodCulCir1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.TextBoxCAobs)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TextBoxCAperiodo)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TextBoxCAaño)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.ComboBoxCultivarAnte)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TextBoxFenCulAnt)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TextBoxCulAnt)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TextBoxCodCulAnt)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TextBoxObs)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ComboBoxExplot)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ComboBoxNivel)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBoxArea)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ComboBoxCultivar)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBoxFenCul)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBoxNomCul)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBoxCodCul)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Menu = Me.mainMenu1
        Me.Name = "PrediosCultivo"
        Me.Text = "Registro Cultivo"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCodCul As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxNomCul As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxFenCul As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCultivar As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxArea As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxNivel As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxExplot As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBoxObs As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCodCulAnt As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCulAnt As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBoxFenCulAnt As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCultivarAnte As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCAaño As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCAperiodo As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCAobs As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCodCulCir1 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCulCir1 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBoxFenCulCir1 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCultivarCir1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBoxArea1 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCodCulCir2 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCulCir2 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBoxFenCulCir2 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCultivarCir2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TextBoxArea2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelGrabar As System.Windows.Forms.Label

End Class
