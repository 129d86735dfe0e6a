''' <summary>The components screen of a composite product: list, add, remove, search, close.</summary>
Public Class PruebasComponentes

    ''' <summary>The components screen of the pack (3), as the product screen opens it.</summary>
    Private Shared Function AbrirComponentes() As frmComponentes
        ' Preparar resets every table to the shared data. Salt (4) is then added from supplier 2
        ' in aisle A4, so the search test can find it by its barcode and count it with the yogurt
        ' among supplier 2's products.
        Preparar()
        BD.GrabacionBD("INSERT INTO Productos.Productos (codigo, codigoBarra, nombre, precioCompra, idProveedor, elaborado, pasillo) VALUES (4, '8400000000055', 'Sal', 0.1, 2, 0, 'A4')")
        ' Opened straight on the pack (code 3) as employee "0". Preparar has just emptied
        ' Productos.RestriccionesEmpleado, so no restriction row applies to that employee.
        Dim c As New frmComponentes(BD, New Utilidades.Utilidades1(BD.conexion, "", "", "", ""), New PermisosEmpleado.PermisosEmpleado("0", ""), 3, "Pack desayuno")
        ' Show, not ShowDialog, raises Load and returns at once, so the test can drive the
        ' screen's controls and handlers itself.
        c.Show()
        Return c
    End Function

    Private Shared Function Fila(c As frmComponentes, nombre As String) As Integer
        ' First throws when no row has that name, which fails the test at the lookup rather than
        ' at a later assert.
        Return c.gridProductos.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("bar_Descripcion").Value) = nombre).Index
    End Function

    ''' <summary>Clicks a product row and answers the quantity dialog; a message closes with OK.</summary>
    Private Shared Function Anadir(c As frmComponentes, fila As Integer, cantidad As String) As List(Of String)
        ' Only the first quantity dialog gets the amount and Guardar. If a message leaves it open,
        ' the next tick finds it again with veces at 1 and cancels it, so the job ends. With
        ' cantidad Nothing the first one is cancelled straight away.
        Dim veces As Integer = 0
        ' The first dialog is the quantity dialog itself: the rest are its messages.
        Return ConDialogos(Sub() Llamar(c, "OnProductCellClick", c.gridProductos, New DataGridViewCellEventArgs(0, fila)),
                           Sub(d)
                               Dim dialogo = TryCast(d, frmCantidadComponente)
                               If dialogo Is Nothing Then
                                   ' Any other dialog is a message shown over the quantity dialog;
                                   ' it is closed with OK so the quantity dialog can be answered
                                   ' in turn.
                                   d.DialogResult = DialogResult.OK
                               ElseIf veces = 0 AndAlso cantidad IsNot Nothing Then
                                   veces += 1
                                   dialogo.txtCantidad.Text = cantidad
                                   Clic(dialogo.cmdGuardar)
                               Else
                                   Clic(dialogo.cmdCancelar)
                               End If
                           End Sub).Skip(1).ToList()
    End Function

    <Fact>
    Public Sub Abrir_DesdeLaFichaListaProductosYComponentes()
        Preparar()
        ' Salt gets no supplier, price or location here; the expected colour of its row in the
        ' product list is LightYellow.
        BD.GrabacionBD("INSERT INTO Productos.Productos (codigo, codigoBarra, nombre, elaborado) VALUES (4, '8400000000055', 'Sal', 0)")
        ' The pack (3) starts with one component: 2 units of water (1).
        BD.GrabacionBD("INSERT INTO Productos.Componentes VALUES (3, 1, '01/01/2026', 2)")
        ' Opened through Instance with its own licence and employee objects instead of
        ' AbrirProductos; the data comes from the Preparar call above.
        Dim f = frmPrincipal.Instance(BD, New Utilidades.Utilidades1(BD.conexion, "", "", "", ""), New PermisosEmpleado.PermisosEmpleado("0", ""), False, True)
        Dim visto As String = Nothing
        Try
            f.Show()
            Assert.True(f.cmdComponentes.Visible)
            ' The click opens the components screen as a modal dialog, so its state can only be
            ' read in the responder while it is open; cmdSalir then closes it and the click
            ' returns.
            ConDialogos(Sub() Clic(f.cmdComponentes), Sub(d)
                                                          Dim c = CType(d, frmComponentes)
                                                          visto = String.Join("|", c.lblDescClonar.Text, c.gridProductos.Rows.Count, c.gridComponentes.Rows.Count,
                                                              c.gridComponentes.Rows(0).Cells("DescComponente").Value, c.gridComponentes.Rows(0).Cells("Cantidad").Value,
                                                              c.txtCoste.Text, c.txtPrecio.Text, c.cbProveedorBusca.Items.Count, c.cbSeccionBusca.Items.Count,
                                                              c.gridProductos.Rows(Fila(c, "Sal")).DefaultCellStyle.BackColor.Name)
                                                          Clic(c.cmdSalir)
                                                      End Sub)
            ' Worked values: cost 0.4 is water's purchase price 0.2 × 2 units, and price 1 is its
            ' pre-tax price 0.5 × 2. The product list has 3 rows and the component list 1.
            Assert.Equal("Pack desayuno|3|1|Agua mineral|2|0.4|1|3|5|LightYellow", visto)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Anadir_ConCantidadLoListaYLosTotalesSumanCadaUnoPorSuCantidad()
        Dim c = AbrirComponentes()
        Try
            ' Row 0 is the water, as the totals below count 2 of it. A valid add shows no message.
            Assert.Empty(Anadir(c, 0, "2"))
            Assert.Empty(Anadir(c, Fila(c, "Yogur natural"), "3"))
            Assert.Equal(2, c.gridComponentes.Rows.Count)
            ' Each add is written at once to Productos.Componentes under the pack, with the
            ' quantity typed.
            Assert.Equal(3.0, CDbl(Valor("SELECT CantidadComponente FROM Productos.Componentes WHERE IdArticulo=3 AND CodComponente=2")))
            ' 0.2 × 2 + 0.15 × 3 = 0.85, compared to six decimal places so the text box's rounding
            ' does not fail the check.
            Assert.Equal(0.2 * 2 + 0.15 * 3, CDbl(c.txtCoste.Text), 6)
            ' 0.5 × 2 + 0.4 × 3 = 2.2. The price total uses each product's pre-tax price, and the
            ' inactive yogurt counts like any other.
            Assert.Equal(0.5 * 2 + 0.4 * 3, CDbl(c.txtPrecio.Text), 6)
        Finally
            c.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Anadir_RepetidoCancelarOCantidadVaciaOCeroNoAnaden()
        Dim c = AbrirComponentes()
        Try
            ' Water becomes a component with quantity 2. The next lines try adds that must change
            ' nothing.
            Anadir(c, 0, "2")
            ' Adding the same product again gives no message, and, as the count and quantity below
            ' show, the first row keeps its 2 rather than 5.
            Assert.Empty(Anadir(c, 0, "5"))
            ' Cancelling the quantity dialog adds nothing and shows nothing.
            Assert.Empty(Anadir(c, 1, Nothing))
            For Each cantidad In {"", "0"}
                ' An empty or zero quantity shows exactly one message. The responder OKs it, the
                ' quantity dialog is cancelled on the next tick, and nothing is stored.
                Assert.Equal("Debe introducir una cantidad.", Anadir(c, 1, cantidad).Single())
            Next
            Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM Productos.Componentes")))
            Assert.Equal(2.0, CDbl(Valor("SELECT CantidadComponente FROM Productos.Componentes")))
            ' A quantity dialog made on its own and never shown is enough to call its key handler.
            Dim dialogo As New frmCantidadComponente(BD, New Utilidades.Utilidades1(BD.conexion, "", "", "", ""))
            Dim e As New KeyPressEventArgs("x"c)
            Llamar(dialogo, "txtCantidad_KeyPress", dialogo.txtCantidad, e)
            ' The handler swallows a letter by setting KeyChar to ChrW(0).
            Assert.Equal(ChrW(0), e.KeyChar)
        Finally
            c.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Quitar_PreguntaYSiQuitaElComponente()
        Dim c = AbrirComponentes()
        Try
            Anadir(c, 0, "2")
            ' Clicking the only component row asks for confirmation; respuesta is the answer given
            ' to that dialog.
            Dim quitar = Sub(respuesta As DialogResult) ConDialogos(Sub() Llamar(c, "OnComponentCellClick", c.gridComponentes, New DataGridViewCellEventArgs(0, 0)), Sub(d) d.DialogResult = respuesta)
            ' No keeps the row in the grid.
            quitar(DialogResult.No)
            Assert.Equal(1, c.gridComponentes.Rows.Count)
            ' Yes removes it from both the grid and the table.
            quitar(DialogResult.Yes)
            Assert.Equal(0, c.gridComponentes.Rows.Count)
            Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM Productos.Componentes")))
        Finally
            c.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Buscar_PorNombreCodigoUbicacionYProveedor()
        Dim c = AbrirComponentes()
        Try
            ' The list filters as each box's text changes. Lower-case "yogur" still matches "Yogur
            ' natural".
            c.txtBuscaNombre.Text = "yogur"
            Assert.Equal(1, c.gridProductos.Rows.Count)
            c.txtBuscaNombre.Text = ""
            ' Salt's barcode finds only salt, and an exact barcode match is shown in LightGreen.
            c.txtBuscaCodigo.Text = "8400000000055"
            Assert.Equal(1, c.gridProductos.Rows.Count)
            Assert.Equal(Color.LightGreen, c.gridProductos.Rows(0).DefaultCellStyle.BackColor)
            ' LimpiarBusqueda resets the boxes before the location searches.
            c.LimpiarBusqueda()
            c.txtBuscaPasillo.Text = "A2"
            Assert.Equal("Yogur natural", c.gridProductos.Rows.Cast(Of DataGridViewRow).Single().Cells("bar_Descripcion").Value)
            c.txtBuscaPasillo.Text = ""
            c.txtBuscaFila.Text = "F1"
            Assert.Equal(1, c.gridProductos.Rows.Count)
            ' F1 alone leaves one row; adding column C9 on top of it leaves none, so the location
            ' boxes narrow the list together.
            c.txtBuscaColumna.Text = "C9"
            Assert.Equal(0, c.gridProductos.Rows.Count)
            c.LimpiarBusqueda()
            ' Supplier 2 has the yogurt and the salt.
            c.cbProveedorBusca.SelectedValue = 2
            Assert.Equal(2, c.gridProductos.Rows.Count)
            c.LimpiarBusqueda()
            ' With no filter the list is back to the 3 rows it shows on opening.
            Assert.Equal(3, c.gridProductos.Rows.Count)
            Clic(c.cmdSalir)
            ' cmdSalir hides the screen; the Close in Finally still runs on it.
            Assert.False(c.Visible)
        Finally
            c.Close()
        End Try
    End Sub

End Class
