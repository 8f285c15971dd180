<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PSInsp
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
        Me.TextBoxProd = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBoxPredio = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBoxCultivo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBoxCodRes = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBoxNomRes = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ComboBoxFenologia = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ComboBoxTemp = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ComboBoxHumedad = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBoxClima = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ComboBoxSuelo = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBoxObs = New System.Windows.Forms.TextBox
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
        Me.Label1.Text = "Productor"
        '
        'TextBoxProd
        '
        Me.TextBoxProd.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxProd.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxProd.Location = New System.Drawing.Point(86, 3)
        Me.TextBoxProd.Name = "TextBoxProd"
        Me.TextBoxProd.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxProd.TabIndex = 0
        Me.TextBoxProd.ReadOnly = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(4, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 17)
        Me.Label2.Text = "Predio"
        '
        'TextBoxPredio
        '
        Me.TextBoxPredio.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxPredio.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxPredio.Location = New System.Drawing.Point(86, 23)
        Me.TextBoxPredio.Name = "TextBoxPredio"
        Me.TextBoxPredio.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxPredio.TabIndex = 1
        Me.TextBoxPredio.ReadOnly = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(4, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 17)
        Me.Label3.Text = "Cultivo"
        '
        'TextBoxCultivo
        '
        Me.TextBoxCultivo.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.TextBoxCultivo.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCultivo.Location = New System.Drawing.Point(86, 43)
        Me.TextBoxCultivo.Name = "TextBoxCultivo"
        Me.TextBoxCultivo.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxCultivo.TabIndex = 2
        Me.TextBoxCultivo.ReadOnly = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(4, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 17)
        Me.Label4.Text = "Fecha"
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker2.Location = New System.Drawing.Point(86, 63)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(134, 22)
        Me.DateTimePicker2.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(4, 89)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 17)
        Me.Label5.Text = "Cód. Resp."
        '
        'TextBoxCodRes
        '
        Me.TextBoxCodRes.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxCodRes.Location = New System.Drawing.Point(86, 87)
        Me.TextBoxCodRes.Name = "TextBoxCodRes"
        Me.TextBoxCodRes.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxCodRes.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(4, 109)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 17)
        Me.Label6.Text = "Responsable"
        '
        'TextBoxNomRes
        '
        Me.TextBoxNomRes.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxNomRes.Location = New System.Drawing.Point(86, 107)
        Me.TextBoxNomRes.Name = "TextBoxNomRes"
        Me.TextBoxNomRes.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxNomRes.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(4, 129)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 17)
        Me.Label7.Text = "Fenología"
        '
        'ComboBoxFenologia
        '
        Me.ComboBoxFenologia.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxFenologia.Location = New System.Drawing.Point(86, 127)
        Me.ComboBoxFenologia.Name = "ComboBoxFenologia"
        Me.ComboBoxFenologia.Size = New System.Drawing.Size(134, 19)
        Me.ComboBoxFenologia.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(4, 151)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 17)
        Me.Label8.Text = "Temperatura"
        '
        'ComboBoxTemp
        '
        Me.ComboBoxTemp.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxTemp.Items.Add("Frío")
        Me.ComboBoxTemp.Items.Add("Templado")
        Me.ComboBoxTemp.Items.Add("Cálido")
        Me.ComboBoxTemp.Location = New System.Drawing.Point(86, 149)
        Me.ComboBoxTemp.Name = "ComboBoxTemp"
        Me.ComboBoxTemp.Size = New System.Drawing.Size(134, 19)
        Me.ComboBoxTemp.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label9.Location = New System.Drawing.Point(4, 173)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 17)
        Me.Label9.Text = "Humedad"
        '
        'ComboBoxHumedad
        '
        Me.ComboBoxHumedad.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxHumedad.Items.Add("Baja")
        Me.ComboBoxHumedad.Items.Add("Media")
        Me.ComboBoxHumedad.Items.Add("Alta")
        Me.ComboBoxHumedad.Location = New System.Drawing.Point(86, 171)
        Me.ComboBoxHumedad.Name = "ComboBoxHumedad"
        Me.ComboBoxHumedad.Size = New System.Drawing.Size(134, 19)
        Me.ComboBoxHumedad.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label10.Location = New System.Drawing.Point(4, 195)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 17)
        Me.Label10.Text = "Clima"
        '
        'TextBoxClima
        '
        Me.TextBoxClima.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxClima.Location = New System.Drawing.Point(86, 193)
        Me.TextBoxClima.Name = "TextBoxClima"
        Me.TextBoxClima.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxClima.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.Location = New System.Drawing.Point(4, 215)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 17)
        Me.Label11.Text = "Suelo"
        '
        'ComboBoxSuelo
        '
        Me.ComboBoxSuelo.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxSuelo.Items.Add("Seco")
        Me.ComboBoxSuelo.Items.Add("Húmedo")
        Me.ComboBoxSuelo.Items.Add("Encharcado")
        Me.ComboBoxSuelo.Location = New System.Drawing.Point(86, 213)
        Me.ComboBoxSuelo.Name = "ComboBoxSuelo"
        Me.ComboBoxSuelo.Size = New System.Drawing.Size(134, 19)
        Me.ComboBoxSuelo.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label12.Location = New System.Drawing.Point(4, 237)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 17)
        Me.Label12.Text = "Obs."
        '
        'TextBoxObs
        '
        Me.TextBoxObs.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxObs.Location = New System.Drawing.Point(86, 235)
        Me.TextBoxObs.Name = "TextBoxObs"
        Me.TextBoxObs.Size = New System.Drawing.Size(134, 18)
        Me.TextBoxObs.TabIndex = 11
        '
        'LabelGrabar
        '
        Me.LabelGrabar.Location = New System.Drawing.Point(150, 3)
        Me.LabelGrabar.Name = "LabelGrabar"
        Me.LabelGrabar.Size = New System.Drawing.Size(50, 20)
        Me.LabelGrabar.Text = "xxx"
        Me.LabelGrabar.Visible = False
        '
        'PSInsp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.LabelGrabar)
        Me.Controls.Add(Me.TextBoxObs)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.ComboBoxSuelo)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TextBoxClima)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.ComboBoxHumedad)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ComboBoxTemp)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ComboBoxFenologia)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBoxNomRes)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBoxCodRes)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBoxCultivo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBoxPredio)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBoxProd)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.mainMenu1
        Me.Name = "PSInsp"
        Me.Text = "Registro Inspección"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxProd As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPredio As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCultivo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCodRes As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBoxNomRes As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxFenologia As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTemp As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxHumedad As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBoxClima As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxSuelo As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBoxObs As System.Windows.Forms.TextBox
    Friend WithEvents LabelGrabar As System.Windows.Forms.Label

End Class
