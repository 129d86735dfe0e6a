' Lets the user edit a product record and manage its barcodes, subsections, components and
' touch-screen colour and image. A grid click opens a positioned confirmation dialog, then deletes
' the chosen barcode from the local database and reloads the grid. Most edit handlers act only
' while _esModoLectura is true, and then call SetButtonsVisible(True). Three text boxes filter
' gridProductos, each by its own column. The form is reached through one shared instance, and
' InitializeLayout scales, colours and configures it from the connection string.
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private Sub DeleteSelectedBarcode(sender As Object, e As DataGridViewCellEventArgs) Handles grid_Codigos.CellClick
        Dim point As Point
        ' Clicking does nothing while the grid holds no barcode.
        If grid_Codigos.RowCount > 0 Then
            ' The dialog's screen position is the form's position plus the offsets of each nested
            ' container holding fr_NuevoCodigo_2, and the dialog takes that panel's size.
            point.Y = Me.Top + Panel3.Top + fr_NuevoCodigo.Top + fr_NuevoCodigo_2.Top + 27
            point.X = Me.Left + fr_NuevoCodigo.Left + fr_NuevoCodigo_2.Left + 0
            Dim size As Size
            size = fr_NuevoCodigo_2.Size()
            Dim frm As New frmEliminarCBarras(point, size, _resizer, _colorear, grid_Codigos.CurrentRow.Cells("NUEVOCODIGO").Value)
            If frm.ShowDialog() = DialogResult.OK Then
                ' The barcode is read from the current row again after the dialog returns OK, and
                ' codigo identifies the product it belongs to.
                EliminarCodigoBarras(grid_Codigos.CurrentRow.Cells("NUEVOCODIGO").Value, codigo, grid_Codigos)
            End If
        End If
    End Sub
    Public Sub EliminarCodigoBarras(nuevocodigo As String, codigo As Long, ByRef grid As DataGridView)
        If nuevocodigo <> "" Then
            ' Doubling quotes keeps a value such as A'B intact as 'A''B' in the filter, which
            ' matches both the product code and the barcode. The grid is then reloaded so the
            ' removed row disappears. An empty barcode deletes and reloads nothing.
            _database.Delete_BD_Local("Articulos_CodigosBarras", "COD=" & codigo & " AND NUEVOCODIGO='" & nuevocodigo.Replace("'", "''") & "'")
            CargarCodigosBarras(grid, codigo)
        End If
    End Sub
    Private Sub OnCRTextChanged(sender As Object, e As EventArgs) Handles cmbCodImpCR.TextChanged, cmbTipoProdCR.TextChanged, cmbCodTarifaImpuesto.TextChanged
        If _esModoLectura Then SetButtonsVisible(True)
    End Sub

    Private Sub HandleSeccionChanged(sender As Object, e As EventArgs) Handles cbSeccion.SelectedIndexChanged
        If _esModoLectura Then
            LoadSubSecciones(cbSeccion.SelectedValue)
            SetButtonsVisible(True)
        End If
    End Sub
    Private Sub OpenSubSecciones(sender As Object, e As EventArgs) Handles PictureBox5.Click
        Dim frm As SubSecciones.frmPrincipal = SubSecciones.frmPrincipal.Instance(_database, _utilities)
        frm.ShowDialog()
        ' The current subsection is saved before the list is reloaded and put back afterwards, so
        ' the user's choice survives the dialog.
        Dim subse = cbSubSeccion.SelectedValue
        If Not IsNothing(cbSeccion.SelectedValue) Then
            LoadSubSecciones(cbSeccion.SelectedValue)
        End If
        Me.cbSubSeccion.SelectedValue = IIf(subse = Nothing, Nothing, subse)
        ' Unlike the other handlers, this one shows the buttons whatever the value of
        ' _esModoLectura.
        SetButtonsVisible(True)
    End Sub
    Private Sub ResetColorTPV(sender As Object, e As EventArgs) Handles cmdQuitarColor.Click
        If _esModoLectura Then
            picColorTPV.BackColor = Color.White
            ' The Tag is cleared along with the colour, so the stored value also resets, not just
            ' what is shown.
            picColorTPV.Tag = ""
            SetButtonsVisible(True)
        End If
    End Sub
    Private Sub ResetImageTPV(sender As Object, e As EventArgs) Handles cmdQuitarImagen.Click
        If _esModoLectura Then
            picImagenTPV.Image = My.Resources.sinimagen
            picImagenTPV.Tag = ""
            SetButtonsVisible(True)
        End If
    End Sub
    Private Sub OnBuscaPasilloChanged(sender As Object, e As EventArgs) Handles txtBuscaPasillo.TextChanged
        ' sender is late-bound here, so each search box filters gridProductos only on its own
        ' column.
        Filtrar_DataGridView(sender.Text, "Pasillo", gridProductos)
    End Sub
    Private Sub OnBuscaFilaChanged(sender As Object, e As EventArgs) Handles txtBuscaFila.TextChanged
        Filtrar_DataGridView(sender.Text, "Fila", gridProductos)
    End Sub
    Private Sub OnBuscaColumnaChanged(sender As Object, e As EventArgs) Handles txtBuscaColumna.TextChanged
        Filtrar_DataGridView(sender.Text, "Columna", gridProductos)
    End Sub
    Private Sub OpenComponentes(sender As Object, e As EventArgs) Handles cmdComponentes.Click
        Dim _form As New frmComponentes(_database, _utilities, _employeePermissions, codigo, txtDescripcion.Text)
        _form.ShowDialog()
    End Sub

    Private Sub ToggleComponentesHighlight(sender As Object, e As EventArgs) Handles tmrResaltoBoton.Tick
        ' On each tick the button switches between the focus colour and cmdSalir's colour, so it
        ' blinks. A button with any other colour goes to cmdSalir's colour first.
        If cmdComponentes.BackColor = cmdSalir.BackColor Then
            cmdComponentes.BackColor = _colorear.ObtenerColor_Foco
        Else
            cmdComponentes.BackColor = cmdSalir.BackColor
        End If
    End Sub
    Public Shared ReadOnly Property Instance(_bd As ConexionBD.ConexionBD, _ut As Utilidades.Utilidades1, _empAcceso As PermisosEmpleado.PermisosEmpleado, _vieneCaja As Boolean, Optional _EsProductoElaborado As Boolean = False) As frmPrincipal
        Get
            ' Only the first call creates the form. Later calls just activate it and ignore their
            ' arguments.
            If _instance Is Nothing Then
                _instance = New frmPrincipal(_bd, _ut, _empAcceso, _vieneCaja, _EsProductoElaborado)
            Else
                _instance.Activate()
            End If

            Return _instance
        End Get
    End Property
    Private Sub InitializeLayout()
        InitializeComponent()
        _resizer = New Redimensionar.Redimensionar
        ' The form is scaled from its design size to the primary screen's working area.
        _resizer.CambiarTamaño(Me, Me.Width, Me.Height, Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height)
        _colorear = New Redimensionar.Colorear(_database.conexion, _utilities.disco_num, _utilities.proc)
        _colorear.ColorearFormulario(Me)
        ' The connection string is lower-cased, so the match ignores case. Only the second branch
        ' also sets _esSoloLectura.
        If LCase(_database.conexion.ConnectionString).Contains("briridex") Then
            _displayMode = "Briridex"
        ElseIf LCase(_database.conexion.ConnectionString).Contains("desarrollo") Or LCase(_database.conexion.ConnectionString).Contains("gallero") Then
            _esSoloLectura = True
            _displayMode = "Briridex"
        End If
        If _esSoloLectura Then ReconfigurarFormulario_smallvsFulLHD()
    End Sub

    ''' <summary>Below Full HD the screen takes the whole working area.</summary>
    Private Sub ReconfigurarFormulario_smallvsFulLHD()
        ' A working area 1366 wide maximizes the window, while one 1920 wide keeps it unchanged.
        If Screen.PrimaryScreen.WorkingArea.Width < 1920 Then Me.WindowState = FormWindowState.Maximized
    End Sub
End Class
