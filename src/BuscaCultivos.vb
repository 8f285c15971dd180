' Searches a crop catalog in a SQL Server Compact database by scientific or common name, shows up
' to 100 matches in a grid, and hands the chosen row to another form. Button1, typing in
' TextBoxNom and switching ComboBox1 all rerun the search through one shared connection, command
' and adapter, whose text and parameters are rebuilt each time. The form's caption (Me.Text)
' decides which fields on PrediosCultivo or Verificacion get the selected crop's name, code and
' profile, and which cultivar or phenological lists are reloaded. The menu item, a click on the
' top-left cell and any current-cell change all run that same transfer.
Imports System.Data
Imports System.Data.SqlServerCe
Imports System.Drawing.Drawing2D

Public Class BuscaCultivos
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
    'Variables globales
    Dim adapter As New SqlCeDataAdapter()
    Dim connection As New SqlCeConnection()
    Dim command As New SqlCeCommand()
    ''' <summary>
    ''' Holds the catalog search results bound to DataGrid1; it is cleared before each refill so
    ''' Tables(0) is always the latest result.
    ''' </summary>
    Dim dtset As New DataSet()
    ''' <summary>
    ''' Form-level loop index reused by every For loop below, rather than a local per method.
    ''' </summary>
    Dim i As Integer
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' Runs a "contains" search: the typed text is wrapped in % on both sides, so "maiz" becomes
    ''' "%maiz%" and matches the word anywhere in the chosen name column. The code and profile
    ''' columns are narrowed to 1 pixel so they stay in each row but are nearly hidden. Any
    ''' exception is swallowed, leaving the grid as it was.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' Set the connection string

            connection.ConnectionString = Login.coneccion1

            ' Assign connection to the command object
            command.Connection = connection

            ' Let the DataAdapter know to use this
            ' connection when it Is executed
            adapter.SelectCommand = command
            ' Index 0 filters on the scientific name, index 1 on the common name. Any other index
            ' leaves CommandText as the last query set it.
            If ComboBox1.SelectedIndex = 0 Then

                command.CommandText = "SELECT CODI_CULT_INT as Codigo, NOMB_CIEN_CUL as [Nombre Cient.], NOMB_COMU_PAI as [Nombre Comun], CODI_PERF_FEN as Perfil FROM CATALOGO_CULTIVO1 WHERE NOMB_CIEN_CUL LIKE @nom"
                ' Clearing is needed because the command is shared; without it a second @nom would
                ' pile up beside the one from the previous query.
                command.Parameters.Clear()
                command.Parameters.Add(New SqlCeParameter("@nom", "%" & TextBoxNom.Text.Trim & "%"))

            End If
            If ComboBox1.SelectedIndex = 1 Then
                command.CommandText = "SELECT CODI_CULT_INT as Codigo, NOMB_CIEN_CUL as [Nombre Cient.], NOMB_COMU_PAI as [Nombre Comun], CODI_PERF_FEN as Perfil FROM CATALOGO_CULTIVO1 WHERE NOMB_COMU_PAI LIKE @nom"
                command.Parameters.Clear()
                command.Parameters.Add(New SqlCeParameter("@nom", "%" & TextBoxNom.Text.Trim & "%"))
            End If

            dtset.Tables.Clear()
            ' Reads from record 0 and takes at most 100 rows into a table named CATALOGO_CULTIVO1.
            ' That name must match the MappingName below, or the style and column widths would not
            ' apply.
            adapter.Fill(dtset, 0, 100, "CATALOGO_CULTIVO1")
            DataGrid1.DataSource = dtset.Tables(0)
            ' A fresh style with only a MappingName; once added to a grid bound to a matching
            ' table, the grid fills in one column style per result column, which is what lets the
            ' lookups by alias below find "Codigo", "Perfil" and the name columns.
            Dim tablestyle As New DataGridTableStyle
            tablestyle.MappingName = "CATALOGO_CULTIVO1"
            ' Cleared first so only one style maps to CATALOGO_CULTIVO1 instead of a new one being
            ' added on every search.
            Me.DataGrid1.TableStyles.Clear()


            DataGrid1.TableStyles.Add(tablestyle)

            ' The keys are the SELECT aliases, so renaming an alias in the query means renaming it
            ' here too. A width of 1 keeps the column's value readable by index (0 and 3) in the
            ' transfer code while barely showing it.
            DataGrid1.TableStyles("CATALOGO_CULTIVO1").GridColumnStyles("Codigo").Width = 1
            DataGrid1.TableStyles("CATALOGO_CULTIVO1").GridColumnStyles("Nombre Comun").Width = 111
            DataGrid1.TableStyles("CATALOGO_CULTIVO1").GridColumnStyles("Nombre Cient.").Width = 111
            DataGrid1.TableStyles("CATALOGO_CULTIVO1").GridColumnStyles("Perfil").Width = 1

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns to PrediosCultivo without copying anything from the grid.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        PrediosCultivo.Show()
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Copies the highlighted grid row into the form picked by the caption, reloads that target's
    ''' cultivar list from CATALOGO_CULTIVAR, then switches forms. Grid column indexes follow the
    ''' SELECT order: 0 code, 1 scientific name, 2 common name, 3 profile.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Try
            ' Doubles as validation message and routing flag: "" means go to PrediosCultivo, "v"
            ' means go to Verificacion, and any other text means a validation message was shown
            ' and the form stays open.
            Dim err As String = ""

            Select Case Me.Text

                Case "Cultivo Principal"
                    ' Joins scientific and common names, e.g. "Zea mays" and "Maiz" give "Zea
                    ' mays- Maiz".
                    PrediosCultivo.TextBoxNomCul.Text = DataGrid1(DataGrid1.CurrentRowIndex, 1) + "- " + DataGrid1(DataGrid1.CurrentRowIndex, 2)
                    PrediosCultivo.TextBoxCodCul.Text = DataGrid1(DataGrid1.CurrentRowIndex, 0)
                    PrediosCultivo.TextBoxFenCul.Text = DataGrid1(DataGrid1.CurrentRowIndex, 3)

                    Dim c As New DataSet

                    ' Lists the cultivars of the selected crop code, skipping rows whose common
                    ' name is empty and sorting by name.
                    command.CommandText = "SELECT NOMB_COMU_CUV, CODI_CULV_CUL FROM CATALOGO_CULTIVAR WHERE CODI_CULT_INT=@cod AND NOMB_COMU_CUV<>'' ORDER BY NOMB_COMU_CUV"
                    command.Parameters.Clear()
                    command.Parameters.Add(New SqlCeParameter("@cod", DataGrid1(DataGrid1.CurrentRowIndex, 0)))
                    c.Tables.Clear()
                    ' Fill into a new DataSet creates one table, so Tables(0) below is this
                    ' cultivar result.
                    adapter.Fill(c)
                    PrediosCultivo.ComboBoxCultivar.Items.Clear()
                    For i = 0 To c.Tables(0).Rows.Count - 1
                        ' Each item is "name  code", with two spaces and the code trimmed here,
                        ' whereas the other cases pad with a long run of spaces and leave the code
                        ' untrimmed.
                        PrediosCultivo.ComboBoxCultivar.Items.Add(c.Tables(0).Rows(i).Item(0).ToString + "  " + c.Tables(0).Rows(i).Item(1).ToString.Trim)
                    Next i

                ' A previous crop also needs a year and a period; with both missing, err gets two
                ' lines and both messages are shown together.
                Case "Cultivo Anterior"
                    Try
                        If ComboBoxAño.Text = "" Then
                            err = err + "Seleccione un Año..." + vbNewLine
                        End If
                        If TextBoxPeriodo.Text = "" Then
                            err = err + "Escriba un Periodo..." + vbNewLine
                        End If
                        ' Only when both checks pass are the crop, its cultivars and the year,
                        ' period and observation copied to PrediosCultivo.
                        If err = "" Then
                            PrediosCultivo.TextBoxCulAnt.Text = DataGrid1(DataGrid1.CurrentRowIndex, 1) + "- " + DataGrid1(DataGrid1.CurrentRowIndex, 2)
                            PrediosCultivo.TextBoxCodCulAnt.Text = DataGrid1(DataGrid1.CurrentRowIndex, 0)
                            PrediosCultivo.TextBoxFenCulAnt.Text = DataGrid1(DataGrid1.CurrentRowIndex, 3)
                            Dim b As New DataSet
                            command.CommandText = "SELECT NOMB_COMU_CUV, CODI_CULV_CUL FROM CATALOGO_CULTIVAR WHERE CODI_CULT_INT=@cod AND NOMB_COMU_CUV<>'' ORDER BY NOMB_COMU_CUV"
                            command.Parameters.Clear()
                            command.Parameters.Add(New SqlCeParameter("@cod", DataGrid1(DataGrid1.CurrentRowIndex, 0)))
                            b.Tables.Clear()
                            adapter.Fill(b)
                            PrediosCultivo.ComboBoxCultivarAnte.Items.Clear()
                            For i = 0 To b.Tables(0).Rows.Count - 1
                                PrediosCultivo.ComboBoxCultivarAnte.Items.Add(b.Tables(0).Rows(i).Item(0).ToString + "                                                                " + b.Tables(0).Rows(i).Item(1).ToString)
                            Next i
                            PrediosCultivo.TextBoxCAaño.Text = ComboBoxAño.Text
                            PrediosCultivo.TextBoxCAperiodo.Text = TextBoxPeriodo.Text
                            PrediosCultivo.TextBoxCAobs.Text = TextBoxObs.Text

                        Else
                            ' err is now non-empty, so neither branch below switches forms and the
                            ' user can fill the missing fields.
                            MessageBox.Show(err)
                        End If
                    Catch ex As Exception
                        ' If anything in this case throws, the year, period and observation are
                        ' still copied and control goes back to PrediosCultivo, without the outer
                        ' message box.
                        PrediosCultivo.TextBoxCAaño.Text = ComboBoxAño.Text
                        PrediosCultivo.TextBoxCAperiodo.Text = TextBoxPeriodo.Text
                        PrediosCultivo.TextBoxCAobs.Text = TextBoxObs.Text
                        PrediosCultivo.Show()
                        Me.Hide()

                    End Try

                Case "Cultivo Circundante 1"
                    PrediosCultivo.TextBoxCulCir1.Text = DataGrid1(DataGrid1.CurrentRowIndex, 1) + "- " + DataGrid1(DataGrid1.CurrentRowIndex, 2)
                    PrediosCultivo.TextBoxCodCulCir1.Text = DataGrid1(DataGrid1.CurrentRowIndex, 0)
                    PrediosCultivo.TextBoxFenCulCir1.Text = DataGrid1(DataGrid1.CurrentRowIndex, 3)
                    Dim d As New DataSet

                    command.CommandText = "SELECT NOMB_COMU_CUV, CODI_CULV_CUL FROM CATALOGO_CULTIVAR WHERE CODI_CULT_INT=@cod AND NOMB_COMU_CUV<>'' ORDER BY NOMB_COMU_CUV"
                    command.Parameters.Clear()
                    command.Parameters.Add(New SqlCeParameter("@cod", DataGrid1(DataGrid1.CurrentRowIndex, 0)))
                    d.Tables.Clear()
                    adapter.Fill(d)
                    PrediosCultivo.ComboBoxCultivarCir1.Items.Clear()
                    For i = 0 To d.Tables(0).Rows.Count - 1
                        PrediosCultivo.ComboBoxCultivarCir1.Items.Add(d.Tables(0).Rows(i).Item(0).ToString + "                                                                " + d.Tables(0).Rows(i).Item(1).ToString)
                    Next i
                Case "Cultivo Circundante 2"
                    PrediosCultivo.TextBoxCulCir2.Text = DataGrid1(DataGrid1.CurrentRowIndex, 1) + "- " + DataGrid1(DataGrid1.CurrentRowIndex, 2)
                    PrediosCultivo.TextBoxCodCulCir2.Text = DataGrid1(DataGrid1.CurrentRowIndex, 0)
                    PrediosCultivo.TextBoxFenCulCir2.Text = DataGrid1(DataGrid1.CurrentRowIndex, 3)
                    Dim g As New DataSet

                    command.CommandText = "SELECT NOMB_COMU_CUV, CODI_CULV_CUL FROM CATALOGO_CULTIVAR WHERE CODI_CULT_INT=@cod AND NOMB_COMU_CUV<>'' ORDER BY NOMB_COMU_CUV"
                    command.Parameters.Clear()
                    command.Parameters.Add(New SqlCeParameter("@cod", DataGrid1(DataGrid1.CurrentRowIndex, 0)))
                    g.Tables.Clear()
                    adapter.Fill(g)
                    PrediosCultivo.ComboBoxCultivarCir2.Items.Clear()
                    For i = 0 To g.Tables(0).Rows.Count - 1
                        PrediosCultivo.ComboBoxCultivarCir2.Items.Add(g.Tables(0).Rows(i).Item(0).ToString + "                                                                " + g.Tables(0).Rows(i).Item(1).ToString)
                    Next i
                ' Fills Verificacion instead: crop name and code, its varieties, then the
                ' phenological stages of the crop's profile (column 3). No phenological text box
                ' is set on that form.
                Case "Cultivo..."
                    Verificacion.TextBoxCultAfec.Text = DataGrid1(DataGrid1.CurrentRowIndex, 1) + "- " + DataGrid1(DataGrid1.CurrentRowIndex, 2)
                    Verificacion.TextBoxCodCultAf.Text = DataGrid1(DataGrid1.CurrentRowIndex, 0)
                    Dim f As New DataSet

                    command.CommandText = "SELECT NOMB_COMU_CUV, CODI_CULV_CUL FROM CATALOGO_CULTIVAR WHERE CODI_CULT_INT=@cod AND NOMB_COMU_CUV<>'' ORDER BY NOMB_COMU_CUV"
                    command.Parameters.Clear()
                    command.Parameters.Add(New SqlCeParameter("@cod", DataGrid1(DataGrid1.CurrentRowIndex, 0)))
                    f.Tables.Clear()
                    adapter.Fill(f)
                    Verificacion.ComboBoxVariedad.Items.Clear()
                    For i = 0 To f.Tables(0).Rows.Count - 1
                        Verificacion.ComboBoxVariedad.Items.Add(f.Tables(0).Rows(i).Item(0).ToString + "                                                                " + f.Tables(0).Rows(i).Item(1).ToString)
                    Next i

                    command.CommandText = "SELECT DES_NIVE_UNO, CODI_NIVE_UNO FROM PERFIL_FENOLOGICO_VEGETAL WHERE CODI_PERF_FEN=@perf"
                    command.Parameters.Clear()
                    command.Parameters.Add(New SqlCeParameter("@perf", DataGrid1(DataGrid1.CurrentRowIndex, 3)))
                    ' The same DataSet is reused, so clearing it makes Tables(0) the stage result
                    ' rather than the earlier variety list.
                    f.Tables.Clear()
                    adapter.Fill(f)
                    Verificacion.ComboBoxFen.Items.Clear()
                    For i = 0 To f.Tables(0).Rows.Count - 1
                        ' Stage items are "description + 40 spaces + stage code".
                        Verificacion.ComboBoxFen.Items.Add(f.Tables(0).Rows(i).Item(0).ToString + "                                        " + f.Tables(0).Rows(i).Item(1).ToString)
                    Next i
                    ' Routes to Verificacion in the check below instead of PrediosCultivo.
                    err = "v"
            End Select
            ' Forms are switched only after the Select Case, so a case that throws before this
            ' point leaves this form visible.
            If err = "" Then
                PrediosCultivo.Show()
                Me.Hide()
            End If
            If err = "v" Then
                Verificacion.Show()
                Me.Hide()
            End If

        Catch ex As Exception

            ' Shows the full exception text, stack included, to the user.
            MessageBox.Show(ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Incremental search on every keystroke: only a trailing % is added, so "Ze" becomes "Ze%" and
    ''' matches names that start with it. An empty box gives "%", which matches every row with a
    ''' non-null name, capped at 100. Here the code column is aliased "Cod." and shown 35 wide,
    ''' unlike the other two searches, which use "Codigo".
    ''' </summary>
    Private Sub TextBoxNom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxNom.TextChanged
        Try

            connection.ConnectionString = Login.coneccion1

            ' Assign connection to the command object
            command.Connection = connection

            ' Let the DataAdapter know to use this
            ' connection when it Is executed
            adapter.SelectCommand = command
            If ComboBox1.SelectedIndex = 0 Then

                ' The "Cod." alias must match the column style lookup by that name further down.
                command.CommandText = "SELECT CODI_CULT_INT as [Cod.], NOMB_CIEN_CUL as [Nombre Cient.], NOMB_COMU_PAI as [Nombre Comun], CODI_PERF_FEN as Perfil FROM CATALOGO_CULTIVO1 WHERE NOMB_CIEN_CUL LIKE @nom"
                command.Parameters.Clear()
                command.Parameters.Add(New SqlCeParameter("@nom", TextBoxNom.Text.Trim & "%"))
            End If

            If ComboBox1.SelectedIndex = 1 Then

                command.CommandText = "SELECT CODI_CULT_INT as [Cod.], NOMB_CIEN_CUL as [Nombre Cient.], NOMB_COMU_PAI as [Nombre Comun], CODI_PERF_FEN as Perfil FROM CATALOGO_CULTIVO1 WHERE NOMB_COMU_PAI LIKE @nom"
                command.Parameters.Clear()
                command.Parameters.Add(New SqlCeParameter("@nom", TextBoxNom.Text.Trim & "%"))
            End If

            dtset.Tables.Clear()
            ' Same 100-row cap and table name as the button search, so the style's MappingName
            ' still matches.
            adapter.Fill(dtset, 0, 100, "CATALOGO_CULTIVO1")
            DataGrid1.DataSource = dtset.Tables(0)
            Dim tablestyle As New DataGridTableStyle
            tablestyle.MappingName = "CATALOGO_CULTIVO1"
            Me.DataGrid1.TableStyles.Clear()

            DataGrid1.TableStyles.Add(tablestyle)

            ' Widths here show the code column; the button search hides it with width 1 instead.
            DataGrid1.TableStyles("CATALOGO_CULTIVO1").GridColumnStyles("Cod.").Width = 35
            DataGrid1.TableStyles("CATALOGO_CULTIVO1").GridColumnStyles("Nombre Comun").Width = 100
            DataGrid1.TableStyles("CATALOGO_CULTIVO1").GridColumnStyles("Nombre Cient.").Width = 100
            DataGrid1.TableStyles("CATALOGO_CULTIVO1").GridColumnStyles("Perfil").Width = 1

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The index starts at -1, so setting it to 0 raises SelectedIndexChanged, which runs the first
    ''' search against the scientific name.
    ''' </summary>
    Private Sub BuscaCultivos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Reruns the prefix search when the search field changes. It rebinds the data but does not
    ''' rebuild TableStyles, so the grid keeps whatever style and widths the last search gave it.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            ' Set the connection string

            connection.ConnectionString = Login.coneccion1

            ' Assign connection to the command object
            command.Connection = connection

            ' Let the DataAdapter know to use this
            ' connection when it Is executed
            adapter.SelectCommand = command
            If ComboBox1.SelectedIndex = 0 Then

                command.CommandText = "SELECT CODI_CULT_INT as Codigo, NOMB_CIEN_CUL as [Nombre Cient.], NOMB_COMU_PAI as [Nombre Comun], CODI_PERF_FEN as Perfil FROM CATALOGO_CULTIVO1 WHERE NOMB_CIEN_CUL LIKE @nom"
                command.Parameters.Clear()
                command.Parameters.Add(New SqlCeParameter("@nom", TextBoxNom.Text.Trim & "%"))
            End If

            If ComboBox1.SelectedIndex = 1 Then

                command.CommandText = "SELECT CODI_CULT_INT as Codigo, NOMB_CIEN_CUL as [Nombre Cient.], NOMB_COMU_PAI as [Nombre Comun], CODI_PERF_FEN as Perfil FROM CATALOGO_CULTIVO1 WHERE NOMB_COMU_PAI LIKE @nom"
                command.Parameters.Clear()
                command.Parameters.Add(New SqlCeParameter("@nom", TextBoxNom.Text.Trim & "%"))
            End If

            dtset.Tables.Clear()
            adapter.Fill(dtset, 0, 100, "CATALOGO_CULTIVO1")
            DataGrid1.DataSource = dtset.Tables(0)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Clearing the text raises TextChanged when it had text, which runs an all-rows search;
    ''' binding an empty DataSet next leaves the grid empty in the end.
    ''' </summary>
    Public Sub limpiaGrid()
        Me.TextBoxNom.Text = ""
        DataGrid1.DataSource = New DataSet
    End Sub
    ''' <summary>
    ''' True shows the year, period and observation inputs that the "Cultivo Anterior" case checks,
    ''' and resets them so earlier entries cannot pass validation; the grid shrinks from 218 to 135
    ''' pixels to make room. False hides them and restores the taller grid.
    ''' </summary>
    Public Sub adicionales(ByVal adicionales As Boolean)
        If adicionales = True Then
            LabelAño.Visible = True
            LabelObs.Visible = True
            LabelPeriodo.Visible = True
            ComboBoxAño.Visible = True
            TextBoxPeriodo.Visible = True
            TextBoxObs.Visible = True
            ComboBoxAño.SelectedIndex = -1
            TextBoxPeriodo.Text = ""
            TextBoxObs.Text = ""
            DataGrid1.Height = 135
        Else
            LabelAño.Visible = False
            LabelObs.Visible = False
            LabelPeriodo.Visible = False
            ComboBoxAño.Visible = False
            TextBoxPeriodo.Visible = False
            TextBoxObs.Visible = False
            DataGrid1.Height = 218
        End If
    End Sub

    ''' <summary>
    ''' Runs the same transfer as the menu item, but only when the current cell is row 0, column 0.
    ''' Unlike the menu and cell-change handlers, the "Cultivo Anterior" case has no inner Try, so
    ''' its errors reach the outer handler and are shown in a message box.
    ''' </summary>
    Private Sub DataGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.Click
        If DataGrid1.CurrentCell.ColumnNumber = 0 And DataGrid1.CurrentCell.RowNumber = 0 Then

            Try
                Dim err As String = ""

                ' The caption is matched exactly, so a caption differing in case or spacing
                ' matches no case, err stays "" and the form still switches to PrediosCultivo with
                ' nothing copied.
                Select Case Me.Text

                    Case "Cultivo Principal"
                        PrediosCultivo.TextBoxNomCul.Text = DataGrid1(DataGrid1.CurrentRowIndex, 1) + "- " + DataGrid1(DataGrid1.CurrentRowIndex, 2)
                        PrediosCultivo.TextBoxCodCul.Text = DataGrid1(DataGrid1.CurrentRowIndex, 0)
                        PrediosCultivo.TextBoxFenCul.Text = DataGrid1(DataGrid1.CurrentRowIndex, 3)

                        Dim c As New DataSet

                        command.CommandText = "SELECT NOMB_COMU_CUV, CODI_CULV_CUL FROM CATALOGO_CULTIVAR WHERE CODI_CULT_INT=@cod AND NOMB_COMU_CUV<>'' ORDER BY NOMB_COMU_CUV"
                        command.Parameters.Clear()
                        command.Parameters.Add(New SqlCeParameter("@cod", DataGrid1(DataGrid1.CurrentRowIndex, 0)))
                        c.Tables.Clear()
                        adapter.Fill(c)
                        PrediosCultivo.ComboBoxCultivar.Items.Clear()
                        For i = 0 To c.Tables(0).Rows.Count - 1
                            ' Unlike the menu handler, the cultivar code is not trimmed and is
                            ' separated from the name by a long run of spaces.
                            PrediosCultivo.ComboBoxCultivar.Items.Add(c.Tables(0).Rows(i).Item(0).ToString + "                                                                " + c.Tables(0).Rows(i).Item(1).ToString)
                        Next i

                    Case "Cultivo Anterior"

                        If ComboBoxAño.Text = "" Then
                            err = err + "Seleccione un Año..." + vbNewLine
                        End If
                        If TextBoxPeriodo.Text = "" Then
                            err = err + "Escriba un Periodo..." + vbNewLine
                        End If
                        If err = "" Then
                            PrediosCultivo.TextBoxCulAnt.Text = DataGrid1(DataGrid1.CurrentRowIndex, 1) + "- " + DataGrid1(DataGrid1.CurrentRowIndex, 2)
                            PrediosCultivo.TextBoxCodCulAnt.Text = DataGrid1(DataGrid1.CurrentRowIndex, 0)
                            PrediosCultivo.TextBoxFenCulAnt.Text = DataGrid1(DataGrid1.CurrentRowIndex, 3)
                            Dim b As New DataSet
                            command.CommandText = "SELECT NOMB_COMU_CUV, CODI_CULV_CUL FROM CATALOGO_CULTIVAR WHERE CODI_CULT_INT=@cod AND NOMB_COMU_CUV<>'' ORDER BY NOMB_COMU_CUV"
                            command.Parameters.Clear()
                            command.Parameters.Add(New SqlCeParameter("@cod", DataGrid1(DataGrid1.CurrentRowIndex, 0)))
                            b.Tables.Clear()
                            adapter.Fill(b)
                            PrediosCultivo.ComboBoxCultivarAnte.Items.Clear()
                            For i = 0 To b.Tables(0).Rows.Count - 1
                                PrediosCultivo.ComboBoxCultivarAnte.Items.Add(b.Tables(0).Rows(i).Item(0).ToString + "                                                                " + b.Tables(0).Rows(i).Item(1).ToString)
                            Next i
                            PrediosCultivo.TextBoxCAaño.Text = ComboBoxAño.Text
                            PrediosCultivo.TextBoxCAperiodo.Text = TextBoxPeriodo.Text
                            PrediosCultivo.TextBoxCAobs.Text = TextBoxObs.Text

                        Else
                            ' A failed check shows the message and keeps this form open, since err
                            ' is non-empty.
                            MessageBox.Show(err)
                        End If

                    Case "Cultivo Circundante 1"
                        PrediosCultivo.TextBoxCulCir1.Text = DataGrid1(DataGrid1.CurrentRowIndex, 1) + "- " + DataGrid1(DataGrid1.CurrentRowIndex, 2)
                        PrediosCultivo.TextBoxCodCulCir1.Text = DataGrid1(DataGrid1.CurrentRowIndex, 0)
                        PrediosCultivo.TextBoxFenCulCir1.Text = DataGrid1(DataGrid1.CurrentRowIndex, 3)
                        Dim d As New DataSet

                        command.CommandText = "SELECT NOMB_COMU_CUV, CODI_CULV_CUL FROM CATALOGO_CULTIVAR WHERE CODI_CULT_INT=@cod AND NOMB_COMU_CUV<>'' ORDER BY NOMB_COMU_CUV"
                        command.Parameters.Clear()
                        command.Parameters.Add(New SqlCeParameter("@cod", DataGrid1(DataGrid1.CurrentRowIndex, 0)))
                        d.Tables.Clear()
                        adapter.Fill(d)
                        PrediosCultivo.ComboBoxCultivarCir1.Items.Clear()
                        For i = 0 To d.Tables(0).Rows.Count - 1
                            PrediosCultivo.ComboBoxCultivarCir1.Items.Add(d.Tables(0).Rows(i).Item(0).ToString + "                                                                " + d.Tables(0).Rows(i).Item(1).ToString)
                        Next i
                    Case "Cultivo Circundante 2"
                        PrediosCultivo.TextBoxCulCir2.Text = DataGrid1(DataGrid1.CurrentRowIndex, 1) + "- " + DataGrid1(DataGrid1.CurrentRowIndex, 2)
                        PrediosCultivo.TextBoxCodCulCir2.Text = DataGrid1(DataGrid1.CurrentRowIndex, 0)
                        PrediosCultivo.TextBoxFenCulCir2.Text = DataGrid1(DataGrid1.CurrentRowIndex, 3)
                        Dim g As New DataSet

                        command.CommandText = "SELECT NOMB_COMU_CUV, CODI_CULV_CUL FROM CATALOGO_CULTIVAR WHERE CODI_CULT_INT=@cod AND NOMB_COMU_CUV<>'' ORDER BY NOMB_COMU_CUV"
                        command.Parameters.Clear()
                        command.Parameters.Add(New SqlCeParameter("@cod", DataGrid1(DataGrid1.CurrentRowIndex, 0)))
                        g.Tables.Clear()
                        adapter.Fill(g)
                        PrediosCultivo.ComboBoxCultivarCir2.Items.Clear()
                        For i = 0 To g.Tables(0).Rows.Count - 1
                            PrediosCultivo.ComboBoxCultivarCir2.Items.Add(g.Tables(0).Rows(i).Item(0).ToString + "                                                                " + g.Tables(0).Rows(i).Item(1).ToString)
                        Next i
                    Case "Cultivo..."
                        Verificacion.TextBoxCultAfec.Text = DataGrid1(DataGrid1.CurrentRowIndex, 1) + "- " + DataGrid1(DataGrid1.CurrentRowIndex, 2)
                        Verificacion.TextBoxCodCultAf.Text = DataGrid1(DataGrid1.CurrentRowIndex, 0)
                        Dim f As New DataSet

                        command.CommandText = "SELECT NOMB_COMU_CUV, CODI_CULV_CUL FROM CATALOGO_CULTIVAR WHERE CODI_CULT_INT=@cod AND NOMB_COMU_CUV<>'' ORDER BY NOMB_COMU_CUV"
                        command.Parameters.Clear()
                        command.Parameters.Add(New SqlCeParameter("@cod", DataGrid1(DataGrid1.CurrentRowIndex, 0)))
                        f.Tables.Clear()
                        adapter.Fill(f)
                        Verificacion.ComboBoxVariedad.Items.Clear()
                        For i = 0 To f.Tables(0).Rows.Count - 1
                            Verificacion.ComboBoxVariedad.Items.Add(f.Tables(0).Rows(i).Item(0).ToString + "                                                                " + f.Tables(0).Rows(i).Item(1).ToString)
                        Next i

                        ' Second lookup for "Cultivo...": stage descriptions and codes for the
                        ' row's profile value, read from column 3.
                        command.CommandText = "SELECT DES_NIVE_UNO, CODI_NIVE_UNO FROM PERFIL_FENOLOGICO_VEGETAL WHERE CODI_PERF_FEN=@perf"
                        command.Parameters.Clear()
                        command.Parameters.Add(New SqlCeParameter("@perf", DataGrid1(DataGrid1.CurrentRowIndex, 3)))
                        ' Clearing the reused DataSet makes Tables(0) hold the stage rows instead
                        ' of the variety rows.
                        f.Tables.Clear()
                        adapter.Fill(f)
                        Verificacion.ComboBoxFen.Items.Clear()
                        For i = 0 To f.Tables(0).Rows.Count - 1
                            Verificacion.ComboBoxFen.Items.Add(f.Tables(0).Rows(i).Item(0).ToString + "                                        " + f.Tables(0).Rows(i).Item(1).ToString)
                        Next i
                        err = "v"
                End Select
                ' Same routing rule as the menu handler: empty err goes to PrediosCultivo, "v" to
                ' Verificacion.
                If err = "" Then
                    PrediosCultivo.Show()
                    Me.Hide()
                End If
                If err = "v" Then
                    Verificacion.Show()
                    Me.Hide()
                End If
            Catch ex As Exception
                MessageBox.Show(ex.ToString)

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs the full transfer whenever the grid's current cell moves, with no row or column check,
    ''' so moving to any cell copies that row and switches forms. For "Cultivo Anterior" with year
    ''' or period blank, the validation message appears on every move. Outer exceptions are
    ''' swallowed silently, unlike the click and menu handlers.
    ''' </summary>
    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged
        Try
            Dim err As String = ""

            Select Case Me.Text

                Case "Cultivo Principal"
                    ' CurrentRowIndex is the row just moved to, so the values copied are those of
                    ' the new current row.
                    PrediosCultivo.TextBoxNomCul.Text = DataGrid1(DataGrid1.CurrentRowIndex, 1) + "- " + DataGrid1(DataGrid1.CurrentRowIndex, 2)
                    PrediosCultivo.TextBoxCodCul.Text = DataGrid1(DataGrid1.CurrentRowIndex, 0)
                    PrediosCultivo.TextBoxFenCul.Text = DataGrid1(DataGrid1.CurrentRowIndex, 3)

                    Dim c As New DataSet

                    command.CommandText = "SELECT NOMB_COMU_CUV, CODI_CULV_CUL FROM CATALOGO_CULTIVAR WHERE CODI_CULT_INT=@cod AND NOMB_COMU_CUV<>'' ORDER BY NOMB_COMU_CUV"
                    command.Parameters.Clear()
                    command.Parameters.Add(New SqlCeParameter("@cod", DataGrid1(DataGrid1.CurrentRowIndex, 0)))
                    c.Tables.Clear()
                    ' Reuses the shared adapter, whose SelectCommand now carries this cultivar
                    ' query; the next search resets CommandText and Parameters before filling
                    ' again.
                    adapter.Fill(c)
                    PrediosCultivo.ComboBoxCultivar.Items.Clear()
                    For i = 0 To c.Tables(0).Rows.Count - 1
                        PrediosCultivo.ComboBoxCultivar.Items.Add(c.Tables(0).Rows(i).Item(0).ToString + "                                                                " + c.Tables(0).Rows(i).Item(1).ToString)
                    Next i

                Case "Cultivo Anterior"
                    Try
                        If ComboBoxAño.Text = "" Then
                            err = err + "Seleccione un Año..." + vbNewLine
                        End If
                        If TextBoxPeriodo.Text = "" Then
                            err = err + "Escriba un Periodo..." + vbNewLine
                        End If
                        ' When validation fails, nothing is copied and the message box below is
                        ' shown.
                        If err = "" Then
                            PrediosCultivo.TextBoxCulAnt.Text = DataGrid1(DataGrid1.CurrentRowIndex, 1) + "- " + DataGrid1(DataGrid1.CurrentRowIndex, 2)
                            PrediosCultivo.TextBoxCodCulAnt.Text = DataGrid1(DataGrid1.CurrentRowIndex, 0)
                            PrediosCultivo.TextBoxFenCulAnt.Text = DataGrid1(DataGrid1.CurrentRowIndex, 3)
                            Dim b As New DataSet
                            command.CommandText = "SELECT NOMB_COMU_CUV, CODI_CULV_CUL FROM CATALOGO_CULTIVAR WHERE CODI_CULT_INT=@cod AND NOMB_COMU_CUV<>'' ORDER BY NOMB_COMU_CUV"
                            command.Parameters.Clear()
                            command.Parameters.Add(New SqlCeParameter("@cod", DataGrid1(DataGrid1.CurrentRowIndex, 0)))
                            b.Tables.Clear()
                            adapter.Fill(b)
                            PrediosCultivo.ComboBoxCultivarAnte.Items.Clear()
                            For i = 0 To b.Tables(0).Rows.Count - 1
                                PrediosCultivo.ComboBoxCultivarAnte.Items.Add(b.Tables(0).Rows(i).Item(0).ToString + "                                                                " + b.Tables(0).Rows(i).Item(1).ToString)
                            Next i
                            PrediosCultivo.TextBoxCAaño.Text = ComboBoxAño.Text
                            PrediosCultivo.TextBoxCAperiodo.Text = TextBoxPeriodo.Text
                            PrediosCultivo.TextBoxCAobs.Text = TextBoxObs.Text

                        Else
                            MessageBox.Show(err)
                        End If
                    Catch ex As Exception
                        ' Same fallback as in the menu handler: on error the year, period and
                        ' observation are still copied and control returns to PrediosCultivo.
                        PrediosCultivo.TextBoxCAaño.Text = ComboBoxAño.Text
                        PrediosCultivo.TextBoxCAperiodo.Text = TextBoxPeriodo.Text
                        PrediosCultivo.TextBoxCAobs.Text = TextBoxObs.Text
                        PrediosCultivo.Show()
                        Me.Hide()

                    End Try

                Case "Cultivo Circundante 1"
                    PrediosCultivo.TextBoxCulCir1.Text = DataGrid1(DataGrid1.CurrentRowIndex, 1) + "- " + DataGrid1(DataGrid1.CurrentRowIndex, 2)
                    PrediosCultivo.TextBoxCodCulCir1.Text = DataGrid1(DataGrid1.CurrentRowIndex, 0)
                    PrediosCultivo.TextBoxFenCulCir1.Text = DataGrid1(DataGrid1.CurrentRowIndex, 3)
                    Dim d As New DataSet

                    command.CommandText = "SELECT NOMB_COMU_CUV, CODI_CULV_CUL FROM CATALOGO_CULTIVAR WHERE CODI_CULT_INT=@cod AND NOMB_COMU_CUV<>'' ORDER BY NOMB_COMU_CUV"
                    command.Parameters.Clear()
                    command.Parameters.Add(New SqlCeParameter("@cod", DataGrid1(DataGrid1.CurrentRowIndex, 0)))
                    d.Tables.Clear()
                    adapter.Fill(d)
                    PrediosCultivo.ComboBoxCultivarCir1.Items.Clear()
                    For i = 0 To d.Tables(0).Rows.Count - 1
                        PrediosCultivo.ComboBoxCultivarCir1.Items.Add(d.Tables(0).Rows(i).Item(0).ToString + "                                                                " + d.Tables(0).Rows(i).Item(1).ToString)
                    Next i
                Case "Cultivo Circundante 2"
                    PrediosCultivo.TextBoxCulCir2.Text = DataGrid1(DataGrid1.CurrentRowIndex, 1) + "- " + DataGrid1(DataGrid1.CurrentRowIndex, 2)
                    PrediosCultivo.TextBoxCodCulCir2.Text = DataGrid1(DataGrid1.CurrentRowIndex, 0)
                    PrediosCultivo.TextBoxFenCulCir2.Text = DataGrid1(DataGrid1.CurrentRowIndex, 3)
                    Dim g As New DataSet

                    command.CommandText = "SELECT NOMB_COMU_CUV, CODI_CULV_CUL FROM CATALOGO_CULTIVAR WHERE CODI_CULT_INT=@cod AND NOMB_COMU_CUV<>'' ORDER BY NOMB_COMU_CUV"
                    command.Parameters.Clear()
                    command.Parameters.Add(New SqlCeParameter("@cod", DataGrid1(DataGrid1.CurrentRowIndex, 0)))
                    g.Tables.Clear()
                    adapter.Fill(g)
                    PrediosCultivo.ComboBoxCultivarCir2.Items.Clear()
                    For i = 0 To g.Tables(0).Rows.Count - 1
                        PrediosCultivo.ComboBoxCultivarCir2.Items.Add(g.Tables(0).Rows(i).Item(0).ToString + "                                                                " + g.Tables(0).Rows(i).Item(1).ToString)
                    Next i
                Case "Cultivo..."
                    Verificacion.TextBoxCultAfec.Text = DataGrid1(DataGrid1.CurrentRowIndex, 1) + "- " + DataGrid1(DataGrid1.CurrentRowIndex, 2)
                    Verificacion.TextBoxCodCultAf.Text = DataGrid1(DataGrid1.CurrentRowIndex, 0)
                    Dim f As New DataSet

                    ' Varieties of the crop code are loaded first into f.Tables(0) and copied out
                    ' before f is cleared for the stage query.
                    command.CommandText = "SELECT NOMB_COMU_CUV, CODI_CULV_CUL FROM CATALOGO_CULTIVAR WHERE CODI_CULT_INT=@cod AND NOMB_COMU_CUV<>'' ORDER BY NOMB_COMU_CUV"
                    command.Parameters.Clear()
                    command.Parameters.Add(New SqlCeParameter("@cod", DataGrid1(DataGrid1.CurrentRowIndex, 0)))
                    f.Tables.Clear()
                    adapter.Fill(f)
                    Verificacion.ComboBoxVariedad.Items.Clear()
                    For i = 0 To f.Tables(0).Rows.Count - 1
                        Verificacion.ComboBoxVariedad.Items.Add(f.Tables(0).Rows(i).Item(0).ToString + "                                                                " + f.Tables(0).Rows(i).Item(1).ToString)
                    Next i

                    command.CommandText = "SELECT DES_NIVE_UNO, CODI_NIVE_UNO FROM PERFIL_FENOLOGICO_VEGETAL WHERE CODI_PERF_FEN=@perf"
                    command.Parameters.Clear()
                    command.Parameters.Add(New SqlCeParameter("@perf", DataGrid1(DataGrid1.CurrentRowIndex, 3)))
                    f.Tables.Clear()
                    ' A profile with no stages leaves ComboBoxFen empty, since the loop runs from
                    ' 0 to -1 and adds nothing.
                    adapter.Fill(f)
                    Verificacion.ComboBoxFen.Items.Clear()
                    For i = 0 To f.Tables(0).Rows.Count - 1
                        Verificacion.ComboBoxFen.Items.Add(f.Tables(0).Rows(i).Item(0).ToString + "                                        " + f.Tables(0).Rows(i).Item(1).ToString)
                    Next i
                    ' Marks this case so the check below shows Verificacion rather than
                    ' PrediosCultivo.
                    err = "v"
            End Select
            ' Navigation happens only after the Select Case completes without throwing; an
            ' exception skips it and the form stays visible.
            If err = "" Then
                PrediosCultivo.Show()
                Me.Hide()
            End If
            If err = "v" Then
                Verificacion.Show()
                Me.Hide()
            End If

        Catch ex As Exception

        End Try
    End Sub
End Class
