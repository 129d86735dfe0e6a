Option Compare Text

Imports Redimensionar
Imports Utilidades

Partial Public Class frmPrincipal
    Inherits Form

    ''' <summary>
    ''' Returns -1 when no data source is bound, 0 if applying the filter throws, and otherwise the
    ''' number of rows left visible. A supplier code of 0 ("Todos") or -1 (no selection) clears the
    ''' filter, so every product is shown.
    ''' </summary>
    Public Function Filtrar_DataGridViewXProveedor(codProv As Long, DataGridView As DataGridView) As Integer
        If _bindingProductos.DataSource Is Nothing Then
            Filtrar_DataGridViewXProveedor = -1 'No se puede realizar el filtrado
            Exit Function
        End If

        Try
            Dim filtro As String = String.Empty

            'Generae el filtro SQL
            If codProv = 0 Or codProv = -1 Then
                filtro = ""
            Else
                filtro = "idProveedor = " & codProv
            End If

            ' An empty Filter string on a BindingSource removes any filtering.
            _bindingProductos.Filter = filtro

            'Actualmente el DataGridView esta asignado a _bindingProductos directamente
            'pero lo hago de esta manera para que se realice el filtro correctamente
            DataGridView.DataSource = _bindingProductos.DataSource

            'Devolvemos el numero de registros encontrados en la busqueda
            Filtrar_DataGridViewXProveedor = _bindingProductos.Count
        Catch ex As Exception
            ' A failed filter returns 0, the same value as a filter that matched nothing.
            Filtrar_DataGridViewXProveedor = 0
        End Try
    End Function

    ''' <summary>
    ''' Same return rules as the supplier filter. Section code 0 or -1 shows all rows, and 0 is the
    ''' code the search combo gives to "TODAS".
    ''' </summary>
    Public Function Filtrar_DataGridViewXSeccion(codSeccion As Long, DataGridView As DataGridView) As Integer
        If _bindingProductos.DataSource Is Nothing Then
            Filtrar_DataGridViewXSeccion = -1 'No se puede realizar el filtrado
            Exit Function
        End If

        Try
            Dim filtro As String = String.Empty

            'Generae el filtro SQL
            If codSeccion = 0 Or codSeccion = -1 Then
                filtro = ""
            Else
                filtro = "idFamilia = " & codSeccion
            End If

            _bindingProductos.Filter = filtro

            'Actualmente el DataGridView esta asignado a _bindingProductos directamente
            'pero lo hago de esta manera para que se realice el filtro correctamente
            DataGridView.DataSource = _bindingProductos.DataSource

            'Devolvemos el numero de registros encontrados en la busqueda
            Filtrar_DataGridViewXSeccion = _bindingProductos.Count
        Catch ex As Exception
            Filtrar_DataGridViewXSeccion = 0
        End Try
    End Function


    Private Sub CheckLicenseAndShowDelete(sender As Object, e As EventArgs) Handles cmdEliminar.Click

        ' In "Consulta" mode with licence type 0, only the expired notice is shown, and the
        ' permission check is never reached.
        If _displayMode = "Consulta" And _utilities.ObtenerTipoLic() = 0 Then
            Dim frm As New Avisos.frmModCaducado
            frm.ShowDialog()
            Exit Sub
        End If

        If ComprobarPermiso(cmdEliminar.Name) Then
            ' The delete confirmation panel takes Panel4's place and size, so the two are never
            ' visible together.
            frEliminar.Location = Panel4.Location
            frEliminar.Size = Panel4.Size

            frEliminar.Visible = True
            Panel4.Visible = False

            lblDescripcion.Text = txtDescripcion.Text

        Else
            Exit Sub
        End If

    End Sub

    Private Sub HideDeletePanel(sender As Object, e As EventArgs) Handles cmdCancelarEliminar.Click
        frEliminar.Visible = False
        Panel4.Visible = True

    End Sub

    Private Sub ConfirmDelete(sender As Object, e As EventArgs) Handles cmdEliminarProducto.Click
        frEliminar.Visible = False
        Panel4.Visible = True

        ' The product is removed from both Productos and Productos_aux before the deletion is
        ' logged under the current employee's code.
        _database.Delete_BD_Local("Productos", "codigo=" & CStr(codigo))
        _database.Delete_BD_Local("Productos_aux", "codigo=" & CStr(codigo))

        _database.GenerarIncidencia("Productos", "", "", "", "Productos", CLng(_employeePermissions.codigo), "Eliminada la Producto (" & txtDescripcion.Text)

        LimpiarCampos()
        CargarProductos()
        ShowSelectedProduct()

        SetButtonsVisible(False)

    End Sub

    Private Sub OpenHelpFile(sender As Object, e As EventArgs) Handles cmdAyuda.Click
        ' The help file name is the screen title in lower case with its spaces removed, e.g.
        ' "Gestion Productos" opens ayuda\gestionproductos.pdf under the startup folder.
        Dim filePDF As String = Application.StartupPath & "\ayuda\" & LCase(Replace(lblTitulo.Text, " ", "")) & ".pdf"

        If IO.File.Exists(filePDF) Then
            'Lanzamos el fichero
            Process.Start(filePDF)
        Else
            ' The message is assembled from the same name and folder, so the user sees exactly
            ' which file was looked for.
            MsgBox("¡No hay ayuda disponible!" & vbCrLf & "Para ver la documentación para este apartado compruebe que existe el fichero en el directorio:" & vbCrLf & vbCrLf &
                   LCase(Replace(lblTitulo.Text, " ", "")) & ".pdf" & vbCrLf & vbCrLf & Application.StartupPath & "\ayuda", MsgBoxStyle.Critical, "Posiblemente no tenga instalado el manual")
        End If

    End Sub

    Private Sub LoadSecciones()
        Dim consulta As String = "SELECT codigo, descripcion FROM Secciones"
        ' The tienda condition is added only when idCliente is positive as well.
        If _database.idCliente > 0 Then
            consulta = consulta & " WHERE idCliente = " & CStr(_database.idCliente)
            If _database.tienda > 0 Then consulta = consulta & " AND tienda = " & CStr(_database.tienda)
        End If

        Dim tabla As DataTable = _database.ConsultaBD_DataTable(consulta)
        cbSeccion.DataSource = tabla
        cbSeccion.ValueMember = "codigo"
        cbSeccion.DisplayMember = "descripcion"
        cbSeccion.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cbSeccion.AutoCompleteSource = AutoCompleteSource.ListItems

        ' The query is run a second time so the search combo gets its own table. The "TODAS" row
        ' is then added only there and never appears in the edit combo.
        Dim tablaBusca As DataTable = _database.ConsultaBD_DataTable(consulta)
        tablaBusca.Rows.Add(New Object() {0, "TODAS"})
        tablaBusca.DefaultView.Sort = "codigo"
        cbSeccionBusca.DataSource = tablaBusca
        cbSeccionBusca.DisplayMember = "descripcion"
        cbSeccionBusca.ValueMember = "codigo"
        ' Sorted by code, "TODAS" (0) is at index 0, so every product shows.
        cbSeccionBusca.SelectedIndex = 0
    End Sub

    Private Sub LoadSubSecciones(codSeccion As Integer)
        cbSubSeccion.DataSource = Nothing
        Dim consulta As String = "SELECT codigo, descripcion FROM SubSecciones WHERE codSeccion = " & CStr(codSeccion)
        Dim tabla As DataTable = _database.ConsultaBD_DataTable(consulta)
        cbSubSeccion.DataSource = tabla
        cbSubSeccion.ValueMember = "codigo"
        cbSubSeccion.DisplayMember = "descripcion"
    End Sub

    ''' <summary>
    ''' This does nothing unless _puedeModificar is true. It then shows OK/Cancel and hides the other
    ''' action buttons, or the reverse. cmdComponentes is only touched for elaborated products.
    ''' </summary>
    Private Sub SetButtonsVisible(mostrar As Boolean)
        If _puedeModificar Then
            cmdOtrosProveedores.Visible = Not mostrar
            cmdNuevoCodigo.Visible = Not mostrar
            cmdCopiarProducto.Visible = Not mostrar
            If _esElaborado Then cmdComponentes.Visible = Not mostrar
            frOkCancel.Visible = mostrar
        End If
    End Sub

    Private Sub CancelEdit(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        LimpiarCampos()
        ShowSelectedProduct()
        SetButtonsVisible(False)
        lblDescClonar.Visible = False

        ' _puedeModificar is refreshed from the employee's modify restriction, and this value gates
        ' SetButtonsVisible.
        _puedeModificar = _employeePermissions.ObtenerRestriccionModificar(_database, Me.Name, "Productos")
    End Sub

    Private Sub OnFieldTextChanged(sender As Object, e As EventArgs) Handles txtFila.TextChanged, txtPasillo.TextChanged _
                , txtCoste.TextChanged, txtPrecio.TextChanged, txtDescripcion.TextChanged, txtCodigo.TextChanged _
                , txtObservaciones.TextChanged, txtSerie.TextChanged, txtColumna.TextChanged, txtStock.TextChanged _
                , txtStockMinimo.TextChanged, txtImpuesto.TextChanged

        ' This runs on every keystroke in the listed fields. OK/Cancel appears only in read mode
        ' when _puedeModificar is set.
        If _esModoLectura Then
            If _puedeModificar Then
                SetButtonsVisible(True)
            End If
        End If

    End Sub

    Private Sub OpenSeccionesForm(sender As Object, e As EventArgs) Handles PictureBox3.Click
        Dim frm As Secciones.frmPrincipal

        frm = Secciones.frmPrincipal.Instance(_database, _utilities)
        frm.ShowDialog()

        ' The selection is saved before LoadSecciones rebinds the combo. If nothing was selected,
        ' section 1 is chosen.
        Dim SelectValue = cbSeccion.SelectedValue
        LoadSecciones()
        cbSeccion.SelectedValue = IIf(SelectValue = Nothing, 1, SelectValue)

        SetButtonsVisible(True)

    End Sub

    Private Sub OpenProveedoresForm(sender As Object, e As EventArgs) Handles PictureBox2.Click, PictureBox4.Click
        Dim frm As Proveedores.frmPrincipal
        frm = Proveedores.frmPrincipal.Instance(_database, _utilities, _employeePermissions, True)

        ' The suppliers are reloaded and the returned code selected only when the editor closes
        ' with OK.
        If frm.ShowDialog() = DialogResult.OK Then
            CargarProveedores()
            cbProveedor.SelectedValue = frm.codigo

            SetButtonsVisible(True)
        End If

    End Sub

    Private Sub RefreshButtonsOnSelect(sender As Object, e As EventArgs) Handles cbSubSeccion.SelectedIndexChanged, cbProveedor.SelectedIndexChanged
        If _esModoLectura Then
            SetButtonsVisible(True)
        End If
    End Sub

    Private Sub OnGridCellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridProductos.CellContentClick
    End Sub

    Private Sub ShowProveedoresPanel(sender As Object, e As EventArgs) Handles cmdOtrosProveedores.Click
        frProveedores.Visible = True
        Panel4.Enabled = False
        SetButtonsVisible(False)
    End Sub

    Private Sub HideProveedoresPanel(sender As Object, e As EventArgs) Handles cmdSalirProveedor.Click
        frProveedores.Visible = False
        Panel4.Enabled = True
        SetButtonsVisible(False)
    End Sub

    Private Sub SaveProveedorCoste(sender As Object, e As EventArgs) Handles cmdAddProveedor.Click
        ' Nothing happens when no extra supplier is selected.
        If cbProveedorAux.SelectedValue IsNot Nothing Then
            If cbProveedorAux.SelectedValue = cbProveedor.SelectedValue Then
                MsgBox("El proveedor " & cbProveedorAux.Text & " es el proveedor habitual." & vbCrLf & vbCrLf & " No puede introducirse.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, ">>>ATENCIÓN<<<")
                Exit Sub
            End If

            If txtCosteAux.Text.Length > 0 AndAlso IsNumeric(txtCosteAux.Text) Then
                Dim inserta As String

                inserta = "codigo='" & CStr(codigo) & "'"
                inserta = inserta & ", codProveedor='" & cbProveedorAux.SelectedValue & "'"
                inserta = inserta & ", coste='" & txtCosteAux.Text & "'"

                ' Any existing row for this product and supplier is deleted first, so this path
                ' leaves one cost per pair.
                _database.Delete_BD_Local("Productos_Proveedores", "codigo =" & CStr(codigo) & " AND codProveedor=" & cbProveedorAux.SelectedValue)
                _database.Insert_BD_Local("Productos_Proveedores", inserta, "")

                'Rellenamos el gridProveedores
                LoadSuppliers()
                cbProveedorAux.SelectedIndex = -1
                ' The cost box is reset to zero using _ultimoId decimal places, with no leading
                ' digit and no grouping.
                txtCosteAux.Text = FormatNumber(0, _ultimoId, TriState.False, TriState.False, TriState.False)

            Else
                MsgBox("Debe indicarse un coste para incluir el proveedor a la ficha de Productos", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Debe indicar un coste de compra.>>>ATENCIÓN<<<")
                txtCosteAux.Focus()
            End If
        End If
    End Sub

End Class
