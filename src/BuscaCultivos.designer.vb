Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BuscaCultivos
#Region "Código generado por el Diseñador de Windows Forms "
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse usando el Diseñador de Windows Forms.
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.TextBoxNom = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.ComboBoxAño = New System.Windows.Forms.ComboBox
        Me.LabelAño = New System.Windows.Forms.Label
        Me.LabelPeriodo = New System.Windows.Forms.Label
        Me.LabelObs = New System.Windows.Forms.Label
        Me.TextBoxObs = New System.Windows.Forms.TextBox
        Me.TextBoxPeriodo = New System.Windows.Forms.TextBox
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
        'DataGrid1
        '
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DataGrid1.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.DataGrid1.Location = New System.Drawing.Point(7, 47)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.RowHeadersVisible = False
        Me.DataGrid1.Size = New System.Drawing.Size(226, 135)
        Me.DataGrid1.TabIndex = 21
        '
        'TextBoxNom
        '
        Me.TextBoxNom.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxNom.Location = New System.Drawing.Point(7, 23)
        Me.TextBoxNom.Name = "TextBoxNom"
        Me.TextBoxNom.Size = New System.Drawing.Size(169, 18)
        Me.TextBoxNom.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(7, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 20)
        Me.Label1.Text = "Buscar por"
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox1.Items.Add("Nombre Científico")
        Me.ComboBox1.Items.Add("Nombre Común")
        Me.ComboBox1.Location = New System.Drawing.Point(63, 3)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(113, 19)
        Me.ComboBox1.TabIndex = 42
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(180, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(53, 38)
        Me.Button1.TabIndex = 43
        Me.Button1.Text = "Buscar"
        '
        'ComboBoxAño
        '
        Me.ComboBoxAño.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxAño.Items.Add("1990")
        Me.ComboBoxAño.Items.Add("1991")
        Me.ComboBoxAño.Items.Add("1992")
        Me.ComboBoxAño.Items.Add("1993")
        Me.ComboBoxAño.Items.Add("1994")
        Me.ComboBoxAño.Items.Add("1995")
        Me.ComboBoxAño.Items.Add("1996")
        Me.ComboBoxAño.Items.Add("1997")
        Me.ComboBoxAño.Items.Add("1998")
        Me.ComboBoxAño.Items.Add("1999")
        Me.ComboBoxAño.Items.Add("2000")
        Me.ComboBoxAño.Items.Add("2001")
        Me.ComboBoxAño.Items.Add("2002")
        Me.ComboBoxAño.Items.Add("2003")
        Me.ComboBoxAño.Items.Add("2004")
        Me.ComboBoxAño.Items.Add("2005")
        Me.ComboBoxAño.Items.Add("2006")
        Me.ComboBoxAño.Items.Add("2007")
        Me.ComboBoxAño.Items.Add("2008")
        Me.ComboBoxAño.Items.Add("2009")
        Me.ComboBoxAño.Items.Add("2010")
        Me.ComboBoxAño.Items.Add("2011")
        Me.ComboBoxAño.Items.Add("2012")
        Me.ComboBoxAño.Location = New System.Drawing.Point(60, 186)
        Me.ComboBoxAño.Name = "ComboBoxAño"
        Me.ComboBoxAño.Size = New System.Drawing.Size(68, 19)
        Me.ComboBoxAño.TabIndex = 46
        '
        'LabelAño
        '
        Me.LabelAño.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.LabelAño.Location = New System.Drawing.Point(7, 189)
        Me.LabelAño.Name = "LabelAño"
        Me.LabelAño.Size = New System.Drawing.Size(47, 12)
        Me.LabelAño.Text = "Año"
        '
        'LabelPeriodo
        '
        Me.LabelPeriodo.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.LabelPeriodo.Location = New System.Drawing.Point(7, 208)
        Me.LabelPeriodo.Name = "LabelPeriodo"
        Me.LabelPeriodo.Size = New System.Drawing.Size(47, 19)
        Me.LabelPeriodo.Text = "Periodo"
        '
        'LabelObs
        '
        Me.LabelObs.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.LabelObs.Location = New System.Drawing.Point(7, 226)
        Me.LabelObs.Name = "LabelObs"
        Me.LabelObs.Size = New System.Drawing.Size(47, 19)
        Me.LabelObs.Text = "Obs."
        '
        'TextBoxObs
        '
        Me.TextBoxObs.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxObs.Location = New System.Drawing.Point(60, 226)
        Me.TextBoxObs.Multiline = True
        Me.TextBoxObs.Name = "TextBoxObs"
        Me.TextBoxObs.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxObs.Size = New System.Drawing.Size(173, 39)
        Me.TextBoxObs.TabIndex = 52
        '
        'TextBoxPeriodo
        '
        Me.TextBoxPeriodo.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TextBoxPeriodo.Location = New System.Drawing.Point(60, 207)
        Me.TextBoxPeriodo.Name = "TextBoxPeriodo"
        Me.TextBoxPeriodo.Size = New System.Drawing.Size(173, 18)
        Me.TextBoxPeriodo.TabIndex = 53
        '
        'BuscaCultivos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.TextBoxPeriodo)
        Me.Controls.Add(Me.TextBoxObs)
        Me.Controls.Add(Me.LabelObs)
        Me.Controls.Add(Me.LabelPeriodo)
        Me.Controls.Add(Me.ComboBoxAño)
        Me.Controls.Add(Me.LabelAño)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.TextBoxNom)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.mainMenu1
        Me.Name = "BuscaCultivos"
        Me.Text = "BuscaCultivos"
        Me.ResumeLayout(False)

    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents TextBoxNom As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ComboBoxAño As System.Windows.Forms.ComboBox
    Friend WithEvents LabelAño As System.Windows.Forms.Label
    Friend WithEvents LabelPeriodo As System.Windows.Forms.Label
    Friend WithEvents LabelObs As System.Windows.Forms.Label
    Friend WithEvents TextBoxObs As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPeriodo As System.Windows.Forms.TextBox

#End Region
End Class
