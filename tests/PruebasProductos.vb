''' <summary>The product screen's jobs: open, browse, search, filter, new, save, cancel.</summary>
Public Class PruebasProductos

    ''' <summary>
    ''' Simulates a click on a grid row by passing the form's SelectGridRow handler the cell event
    ''' for column 0 of row fila, so the tests can change the selected product without mouse input.
    ''' </summary>
    Private Shared Sub Elegir(f As frmPrincipal, fila As Integer)
        Llamar(f, "SelectGridRow", f.gridProductos, New DataGridViewCellEventArgs(0, fila))
    End Sub

    <Fact>
    Public Sub Abrir_MuestraLosProductosDeLaBase()
        Dim f = AbrirProductos()
        Try
            ' The seeded data gives two products, and the form opens showing the first one. The
            ' second row is the yogurt, which the browse test shows with chkActivo unticked, and
            ' only that row is expected in light yellow.
            Assert.Equal(2, f.gridProductos.Rows.Count)
            Assert.Equal("Agua mineral", f.txtDescripcion.Text)
            Assert.Equal("Aguas del Sur", f.cbProveedor.Text)
            Assert.Equal("Aguas", f.cbSubSeccion.Text)
            Assert.Equal("TODAS", f.cbSeccionBusca.Text)
            Assert.Equal(Color.LightYellow, f.gridProductos.Rows(1).DefaultCellStyle.BackColor)
            Assert.NotEqual(Color.LightYellow, f.gridProductos.Rows(0).DefaultCellStyle.BackColor)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Recorrer_ElClicEnUnaFilaMuestraEseProducto()
        Dim f = AbrirProductos()
        Try
            ' Selecting row 1 must fill every field from the yogurt, code 2, including its
            ' location boxes.
            Elegir(f, 1)
            Assert.Equal(2L, f.codigo)
            Assert.Equal("8400000000024", f.txtCodigo.Text)
            Assert.Equal("Yogur natural", f.txtDescripcion.Text)
            Assert.Equal(0.15, CDbl(f.txtCoste.Text))
            Assert.Equal(0.4, CDbl(f.txtPrecio.Text))
            Assert.Equal("Lácteos Norte", f.cbProveedor.Text)
            Assert.Equal("Lácteos", f.cbSeccion.Text)
            Assert.Equal("Yogures", f.cbSubSeccion.Text)
            Assert.Equal(50.0, CDbl(f.txtStock.Text))
            Assert.False(f.chkActivo.Checked)
            Assert.Equal("A2 F2 C2", f.txtPasillo.Text & " " & f.txtFila.Text & " " & f.txtColumna.Text)
            ' Going back to row 0 shows that the fields follow each new selection and are not only
            ' filled on the first load.
            Elegir(f, 0)
            Assert.Equal("Agua mineral", f.txtDescripcion.Text)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Buscar_PorCodigoNombreYUbicacion()
        Dim f = AbrirProductos()
        Try
            f.txtBuscaCodigo.Text = "8400000000024"
            ' An exact barcode narrows the grid to that single product.
            Assert.Equal(1, f.gridProductos.Rows.Count)
            Assert.Equal("Yogur natural", f.gridProductos.Rows(0).Cells("nombre").Value)
            ' No barcode matches: the database is searched by name (active products only).
            f.txtBuscaCodigo.Text = "Agua"
            Assert.Equal(1, f.gridProductos.Rows.Count)
            Assert.Equal("Agua mineral", f.gridProductos.Rows(0).Cells("nombre").Value)
            ' The barcode box is cleared first so that its text no longer drives the search before
            ' the name box is tried.
            f.txtBuscaCodigo.Text = ""
            f.txtBuscaNombre.Text = "Yogur natural"
            Assert.Equal(1, f.gridProductos.Rows.Count)
            f.txtBuscaNombre.Text = ""
            f.txtBuscaPasillo.Text = "A1"
            Assert.Equal(1, f.gridProductos.Rows.Count)
            ' The yogurt sits at A2 F2 C2, yet it is the first row while A1 is still typed. So the
            ' aisle box does not restrict the search once the row box is filled.
            f.txtBuscaFila.Text = "F2"
            Assert.Equal("Yogur natural", f.gridProductos.Rows(0).Cells("nombre").Value)
            f.txtBuscaColumna.Text = "C9"
            ' No product is in column C9, so the grid empties rather than keeping the last result.
            Assert.Equal(0, f.gridProductos.Rows.Count)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Filtrar_PorSeccionYProveedor()
        ' Preparar is called directly, not through AbrirProductos, so that the data can be changed
        ' before the form first loads it.
        Preparar()
        ' The yogurt's section and supplier have code 4.
        BD.GrabacionBD("UPDATE Productos.Secciones SET codigo=4 WHERE codigo=2")
        ' The supplier and the product's references are renumbered in the same way, so the yogurt
        ' still points at rows that exist.
        BD.GrabacionBD("UPDATE Proveedores.Proveedores SET Codigo=4 WHERE Codigo=2")
        BD.GrabacionBD("UPDATE Productos.Productos SET idFamilia=4, idProveedor=4 WHERE codigo=2")
        Dim f As New frmPrincipal()
        Try
            f.Show()
            ' Value 4 keeps only the yogurt. Value 0 corresponds to the TODAS entry and brings
            ' both products back.
            f.cbSeccionBusca.SelectedValue = 4
            Assert.Equal(1, f.gridProductos.Rows.Count)
            Assert.Equal("Yogur natural", f.gridProductos.Rows(0).Cells("nombre").Value)
            f.cbSeccionBusca.SelectedValue = 0
            Assert.Equal(2, f.gridProductos.Rows.Count)
            ' The supplier filter follows the same rule as the section filter: 4 narrows the grid
            ' and 0 lists everything.
            f.cbProveedorBusca.SelectedValue = 4
            Assert.Equal(1, f.gridProductos.Rows.Count)
            Assert.Equal("Yogur natural", f.gridProductos.Rows(0).Cells("nombre").Value)
            f.cbProveedorBusca.SelectedValue = 0
            Assert.Equal(2, f.gridProductos.Rows.Count)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Nuevo_LaLicenciaSinLimiteMuestraElAvisoYNoLimpia()
        Dim f = AbrirProductos()
        Try
            ' With this licence, New only produces a single warning mentioning the limit. The
            ' current product stays on screen and the OK/Cancel frame stays hidden.
            Dim avisos = ConDialogos(Sub() Clic(f.cmdNuevo))
            Assert.Single(avisos)
            Assert.Contains("límite", avisos(0))
            Assert.Equal("Agua mineral", f.txtDescripcion.Text)
            Assert.False(f.frOkCancel.Visible)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Guardar_CambiaElProductoYLoMuestra()
        Dim f = AbrirProductos()
        Try
            ' Editing a field is enough to reveal the OK/Cancel frame.
            f.txtDescripcion.Text = "Agua con gas"
            Assert.True(f.frOkCancel.Visible)
            f.txtPrecio.Text = "0.65"
            ' Ticking optPeso is stored as masa = 1 in the database, and the option is still
            ' ticked after the reload.
            f.optPeso.Checked = True
            ' An empty list of dialogs means the save passed every check and raised no message.
            Assert.Empty(ConDialogos(Sub() Clic(f.cmdGuardar)))
            Assert.Equal("Agua con gas", Valor("SELECT nombre FROM Productos.Productos WHERE codigo=1"))
            Assert.Equal(0.65, CDbl(Valor("SELECT precioSinIva FROM Productos.Productos WHERE codigo=1")))
            Assert.Equal(1, CInt(Valor("SELECT masa FROM Productos.Productos WHERE codigo=1")))
            Assert.Equal("Agua con gas", f.txtDescripcion.Text)
            Assert.True(f.optPeso.Checked)
            Assert.False(f.frOkCancel.Visible)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Guardar_UnProductoNuevoSeInsertaConElSiguienteCodigo()
        Dim f = AbrirProductos()
        Try
            ' Behind the licence check: the fields cleared as New clears them.
            Llamar(f, "LimpiarCampos")
            f.txtCodigo.Text = "8400000000048"
            f.txtDescripcion.Text = "Zumo de naranja"
            f.cbProveedor.SelectedValue = 2
            f.cbSeccion.SelectedValue = 1
            f.txtCoste.Text = "0.5"
            f.txtPrecio.Text = "1.2"
            f.txtImpuesto.Text = "10"
            Assert.Empty(ConDialogos(Sub() Clic(f.cmdGuardar)))
            ' The new product gets code 4 even though the grid listed only two products before it
            ' was added, so the code is not taken from the grid's row count.
            Assert.Equal("Zumo de naranja", Valor("SELECT nombre FROM Productos.Productos WHERE codigo=4"))
            Assert.Equal(3, f.gridProductos.Rows.Count)
            Assert.Equal(4L, f.codigo)
            Assert.Equal("Zumo de naranja", f.txtDescripcion.Text)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Cancelar_DescartaLaEdicion()
        Dim f = AbrirProductos()
        Try
            f.txtDescripcion.Text = "Otro nombre"
            ' Cancel reloads the stored values. The database is checked as well, to show that the
            ' edited name was never written.
            Clic(f.cmdCancelar)
            Assert.Equal("Agua mineral", f.txtDescripcion.Text)
            Assert.False(f.frOkCancel.Visible)
            Assert.Equal("Agua mineral", Valor("SELECT nombre FROM Productos.Productos WHERE codigo=1"))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Instance_EnModoMateriasPrimasListaSoloLosCompuestos()
        Preparar()
        ' The fifth argument, True, switches the form into raw-materials mode. In that mode the
        ' title changes and only the composite product is listed.
        Dim f = frmPrincipal.Instance(BD, New Utilidades.Utilidades1(BD.conexion, "", "", "", ""), New PermisosEmpleado.PermisosEmpleado("0", ""), False, True)
        Try
            f.Show()
            Assert.Equal("Materias primas", f.lblTitulo.Text)
            Assert.Equal(1, f.gridProductos.Rows.Count)
            Assert.Equal("Pack desayuno", f.txtDescripcion.Text)
            ' A second Instance call, even with Nothing arguments, returns the same open form
            ' rather than building a new one.
            Assert.Same(f, frmPrincipal.Instance(Nothing, Nothing, Nothing, False))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub PanelCR_SeMuestraConLosCodigosDelProducto()
        Preparar()
        ' Turning on the reservations configuration and adding a price-change row for product 1
        ' makes the extra panel visible and fills it with that row's codes.
        BD.GrabacionBD("INSERT INTO `Configuración`.CentralReservas (Estado) VALUES (1)")
        BD.GrabacionBD("INSERT INTO Productos.cambioPrecios VALUES (1, 'Bien', '01', '1234567890123', '08')")
        Dim f As New frmPrincipal()
        Try
            f.Show()
            Assert.True(f.panelCR.Visible)
            Assert.Equal("1234567890123", f.txtCodCabys.Text)
            Assert.Equal("Bien", f.cmbTipoProdCR.Text)
            ' Saving writes the edited code back into cambioPrecios for the same product.
            f.txtCodCabys.Text = "9999999999999"
            Assert.Empty(ConDialogos(Sub() Clic(f.cmdGuardar)))
            Assert.Equal("9999999999999", Valor("SELECT codCabys FROM Productos.cambioPrecios WHERE idProducto=1"))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Guardar_CadaCampoObligatorioQueFaltaSeRechazaConSuMensaje()
        Dim f = AbrirProductos()
        Try
            ' Each case blanks exactly one required field, and the key is the text its rejection
            ' message must contain.
            Dim casos As New Dictionary(Of String, Action) From {
                {"Nombre", Sub() f.txtDescripcion.Text = ""}, {"Proveedor", Sub() f.cbProveedor.SelectedIndex = -1},
                {"Seccion", Sub() f.cbSeccion.SelectedIndex = -1}, {"Precio", Sub() f.txtPrecio.Text = ""},
                {"Coste", Sub() f.txtCoste.Text = ""}, {"Impuesto", Sub() f.txtImpuesto.Text = ""}}
            For Each caso In casos
                ' The product is reloaded before each case, so only that case's field is missing.
                ' The observaciones text acts as a marker: if it stays NULL in the database,
                ' nothing at all was saved.
                Llamar(f, "ShowSelectedProduct")
                f.txtObservaciones.Text = "sin guardar"
                caso.Value.Invoke()
                Dim mensajes = ConDialogos(Sub() Clic(f.cmdGuardar))
                Assert.Single(mensajes)
                Assert.Contains(caso.Key, mensajes(0))
                Assert.True(IsDBNull(Valor("SELECT observaciones FROM Productos.Productos WHERE codigo=1")), caso.Key)
            Next
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Guardar_ConVeriFactuYConsentimientoUnImpuestoNoAdmitidoSeRechaza()
        Preparar()
        ' With VeriFactu type S and consent given, the tax rate is checked against the allowed
        ' values before saving.
        BD.GrabacionBD("UPDATE Productos.configuracion SET tipoVerifactu='S', consentimientoVerifactu=1")
        Dim f As New frmPrincipal()
        Try
            f.Show()
            f.txtImpuesto.Text = "7"
            Dim mensajes = ConDialogos(Sub() Clic(f.cmdGuardar))
            Assert.Contains("Impuesto 7", mensajes(0))
            ' The rejected rate 7 leaves the stored value at 10, while 21 is accepted and stored.
            Assert.Equal(10.0, CDbl(Valor("SELECT impuesto FROM Productos.Productos WHERE codigo=1")))
            f.txtImpuesto.Text = "21"
            Assert.Empty(ConDialogos(Sub() Clic(f.cmdGuardar)))
            Assert.Equal(21.0, CDbl(Valor("SELECT impuesto FROM Productos.Productos WHERE codigo=1")))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Guardar_UnCodigoDeBarrasDeOtroProductoSeRechaza()
        Dim f = AbrirProductos()
        Try
            ' The water is given the yogurt's barcode. The message names the product that already
            ' owns it, and the water keeps its own barcode in the database.
            f.txtCodigo.Text = "8400000000024"
            Dim mensajes = ConDialogos(Sub() Clic(f.cmdGuardar))
            Assert.Single(mensajes)
            Assert.Contains("Yogur natural", mensajes(0))
            Assert.Equal("8400000000017", Valor("SELECT codigoBarra FROM Productos.Productos WHERE codigo=1"))
        Finally
            f.Close()
        End Try
    End Sub

End Class
