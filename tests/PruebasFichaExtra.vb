''' <summary>The product screen's other jobs: delete, copy, other suppliers, extra barcodes, till
''' colour and image, the switches, the editors and notices, help and exit.</summary>
Public Class PruebasFichaExtra

    <Fact>
    Public Sub Eliminar_ConfirmarBorraElProductoYMuestraElSiguiente()
        Dim f = AbrirProductos()
        Try
            ' Product 1 is also listed in Productos_aux; deleting the product must empty that
            ' table too.
            BD.GrabacionBD("INSERT INTO Productos.Productos_aux VALUES (1)")
            Clic(f.cmdEliminar)
            ' Eliminar only asks at first: it shows the frEliminar confirmation panel and hides
            ' Panel4 until an answer is given.
            Assert.True(f.frEliminar.Visible)
            Assert.False(f.Panel4.Visible)
            ' Cancelling the confirmation leaves the water in the table.
            Clic(f.cmdCancelarEliminar)
            Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM Productos.Productos WHERE codigo=1")))
            Clic(f.cmdEliminar)
            Clic(f.cmdEliminarProducto)
            Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM Productos.Productos WHERE codigo=1")))
            Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM Productos.Productos_aux")))
            ' The deletion is recorded in Productos.Incidencias with the product's name.
            Assert.Contains("Agua mineral", CStr(Valor("SELECT descripcion FROM Productos.Incidencias")))
            ' After the delete the screen moves on to the next product, the yogurt (2).
            Assert.Equal("Yogur natural", f.txtDescripcion.Text)
            Assert.True(f.Panel4.Visible)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Restringido_RecibeElAvisoDePermisoEnVezDeBorrarOCambiarPrecios()
        Preparar()
        ' Employee 0 is barred from cmdEliminar in form and module Productos, and from
        ' btnCambiarPrecios in frmCambioPrecios with an empty module.
        BD.GrabacionBD("INSERT INTO Productos.RestriccionesEmpleado VALUES (0, 'Productos', 'Productos', 'cmdEliminar'), (0, 'frmCambioPrecios', '', 'btnCambiarPrecios')")
        ' Built directly because AbrirProductos calls Preparar, which would delete these
        ' restriction rows. The parameterless screen is expected to act as employee 0.
        Dim f As New frmPrincipal()
        Try
            f.Show()
            ' Each refused button shows exactly one message containing "permiso" and opens
            ' nothing: no confirmation panel here, and no price-change form below.
            Assert.Contains("permiso", ConDialogos(Sub() Clic(f.cmdEliminar)).Single())
            Assert.False(f.frEliminar.Visible)
            Assert.Contains("permiso", ConDialogos(Sub() Clic(f.cmdCambioPrecios)).Single())
            Assert.Empty(Application.OpenForms.OfType(Of CambioPrecios.frmCambioPrecios)())
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Copiar_DaElPrimerCodigoLibreYGuardarInsertaOtroProducto()
        Dim f = AbrirProductos()
        Try
            ' The yogurt takes the water's code with suffix _1, so the copy must skip to _2, the
            ' first suffix not in use.
            BD.GrabacionBD("UPDATE Productos.Productos SET codigoBarra='8400000000017_1' WHERE codigo=2")
            Clic(f.cmdCopiarProducto)
            Assert.Equal("8400000000017_2", f.txtCodigo.Text)
            ' While copying, the label shows the original product's name after the DUPLICANDO
            ' prefix.
            Assert.Equal("DUPLICANDO: Agua mineral", f.lblDescClonar.Text)
            Assert.True(f.lblDescClonar.Visible)
            ' Guardar inserts the copy under the new code without a dialog, and the original keeps
            ' the plain code as the only row with it.
            Assert.Empty(ConDialogos(Sub() Clic(f.cmdGuardar)))
            Assert.Equal("Agua mineral", Valor("SELECT nombre FROM Productos.Productos WHERE codigoBarra='8400000000017_2'"))
            Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM Productos.Productos WHERE codigoBarra='8400000000017'")))
            ' A code longer than 13 is cut to 10 before its suffix.
            f.txtCodigo.Text = "12345678901234"
            ' Fourteen characters, so the result is 1234567890 plus _1, the first suffix free for
            ' that code.
            Clic(f.cmdCopiarProducto)
            Assert.Equal("1234567890_1", f.txtCodigo.Text)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub OtrosProveedores_AnadirCambiarYQuitarUnCoste()
        Dim f = AbrirProductos()
        Try
            Clic(f.cmdOtrosProveedores)
            ' The supplier panel opens and disables Panel4 until cmdSalirProveedor is clicked.
            Assert.True(f.frProveedores.Visible)
            Assert.False(f.Panel4.Enabled)
            ' Supplier 2 is added twice with two costs, and neither add shows a message. The
            ' second updates the first rather than adding a row, which leaves one row at 0.35.
            For Each coste In {"0.3", "0.35"}
                f.cbProveedorAux.SelectedValue = 2
                f.txtCosteAux.Text = coste
                Assert.Empty(ConDialogos(Sub() Clic(f.cmdAddProveedor)))
            Next
            Assert.Equal(1, f.gridProveedores.Rows.Count)
            Assert.Equal(0.35, CDbl(Valor("SELECT coste FROM Productos.Productos_Proveedores WHERE codigo=1 AND codProveedor=2")))
            ' A click on the supplier row removes it from the grid and the table with no
            ' confirmation. No dialog handler is set up here, so a modal dialog would block the
            ' test.
            Llamar(f, "OnSupplierCellClick", f.gridProveedores, New DataGridViewCellEventArgs(0, 0))
            Assert.Equal(0, f.gridProveedores.Rows.Count)
            Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM Productos.Productos_Proveedores")))
            Clic(f.cmdSalirProveedor)
            Assert.False(f.frProveedores.Visible)
            Assert.True(f.Panel4.Enabled)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub OtrosProveedores_ElHabitualYUnCosteQueFaltaSeRechazan()
        Dim f = AbrirProductos()
        Try
            ' Supplier 1 is the water's usual supplier (idProveedor 1), so it is refused with a
            ' message.
            f.cbProveedorAux.SelectedValue = 1
            f.txtCosteAux.Text = "0.3"
            Assert.Contains("proveedor habitual", ConDialogos(Sub() Clic(f.cmdAddProveedor)).Single())
            f.cbProveedorAux.SelectedValue = 2
            ' A missing cost is refused as well, and neither refusal writes a row.
            f.txtCosteAux.Text = ""
            Assert.Contains("coste", ConDialogos(Sub() Clic(f.cmdAddProveedor)).Single())
            Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM Productos.Productos_Proveedores")))
        Finally
            f.Close()
        End Try
    End Sub

    ''' <summary>The control that a click at the centre of `c` reaches: the visible child in front
    ''' at that point, down the parents from the form.</summary>
    Private Shared Function Alcanzado(f As Form, c As Control) As Control
        ' The centre of c in screen coordinates, the point a mouse click there would hit.
        Dim punto = c.PointToScreen(New Point(c.Width \ 2, c.Height \ 2))
        Dim actual As Control = f
        Do
            ' Each level converts that point to its own client coordinates. Nothing means no
            ' visible child is there, so the current control is the one reached.
            Dim hijo = actual.GetChildAtPoint(actual.PointToClient(punto), GetChildAtPointSkip.Invisible)
            If hijo Is Nothing Then Return actual
            actual = hijo
        Loop
    End Function

    <Fact>
    Public Sub Paneles_GuardarProveedoresYCodigosEstanDelanteDeLoQueTapan()
        Dim f = AbrirProductos()
        Try
            ' Changing the price brings up the save panel, whose Guardar button must not be
            ' covered by another control.
            f.txtPrecio.Text = "0.65"
            Assert.Same(f.cmdGuardar, Alcanzado(f, f.cmdGuardar))
            ' Cancel hides the save panel before the supplier panel is checked.
            Clic(f.cmdCancelar)
            Clic(f.cmdOtrosProveedores)
            Assert.Same(f.cmdSalirProveedor, Alcanzado(f, f.cmdSalirProveedor))
            Clic(f.cmdSalirProveedor)
            Clic(f.cmdNuevoCodigo)
            Assert.Same(f.txtNuevoCodigo, Alcanzado(f, f.txtNuevoCodigo))
        Finally
            f.Close()
        End Try
    End Sub

    Private Shared Sub Teclear(f As frmPrincipal, codigo As String)
        f.txtNuevoCodigo.Text = codigo
        ' Enter (13) is sent to the key handler, as when the user presses it in the box.
        Llamar(f, "OnNewCodeKeyPress", f.txtNuevoCodigo, New KeyPressEventArgs(ChrW(13)))
    End Sub

    <Fact>
    Public Sub CodigosDeBarras_EnterAnadeArribaSeCompruebaYSeBorraElElegido()
        Dim f = AbrirProductos()
        Try
            For Each codigo In {"111", "222", "333"}
                ' Barcodes 111, 222 and 333 for the water are stamped 9, 8 and 7 minutes ago (-10
                ' plus the first digit), so 333 is the newest of them.
                BD.GrabacionBD("INSERT INTO Productos.Articulos_CodigosBarras VALUES ('" & codigo & "', '" & Date.Now.AddMinutes(-10 + CInt(codigo(0).ToString())).ToString("yyyy-MM-dd HH:mm:ss") & "', 1)")
            Next
            Clic(f.cmdNuevoCodigo)
            Assert.True(f.fr_NuevoCodigo.Visible)
            Assert.Equal("Agua mineral", f.lblProducto.Text)
            ' Enter on an empty box adds nothing, and the three codes are listed.
            Teclear(f, "")
            Assert.Equal(3, f.grid_Codigos.Rows.Count)
            ' On a day-first culture too, the newest code is listed first.
            Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
            ' es-ES writes dates day first. The Finally restores the thread's culture so later
            ' tests run under the culture they started with.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
            Try
                Teclear(f, "444")
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = cultura
            End Try
            Assert.Equal(4, f.grid_Codigos.Rows.Count)
            ' The new code heads the list, and the box is cleared for the next one.
            Assert.Equal("444", f.grid_Codigos.Rows(0).Cells("NUEVOCODIGO").Value)
            Assert.Equal("", f.txtNuevoCodigo.Text)
            Dim borrar = Sub(fila As Integer, respuesta As DialogResult)
                             ' The row is made current before the call, as a user's click on it
                             ' would do.
                             f.grid_Codigos.CurrentCell = f.grid_Codigos.Rows(fila).Cells(0)
                             ConDialogos(Sub() Llamar(f, "DeleteSelectedBarcode", f.grid_Codigos, New DataGridViewCellEventArgs(0, fila)), Sub(d) d.DialogResult = respuesta)
                         End Sub
            ' Cancel on the confirmation keeps all four rows.
            borrar(1, DialogResult.Cancel)
            Assert.Equal(4, f.grid_Codigos.Rows.Count)
            ' Newest first, the list is 444, 333, 222, 111, so row 1 is 333 here and row 0 below
            ' is 444.
            borrar(1, DialogResult.OK)
            Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM Productos.Articulos_CodigosBarras WHERE NUEVOCODIGO='333'")))
            Assert.Equal(3, f.grid_Codigos.Rows.Count)
            borrar(0, DialogResult.OK)
            Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM Productos.Articulos_CodigosBarras WHERE NUEVOCODIGO='444'")))
            Assert.Equal(2, f.grid_Codigos.Rows.Count)
            ' A code that is no number is checked as well: here the yogurt's type is this barcode.
            BD.GrabacionBD("UPDATE Productos.Productos SET tipo='8400000000017' WHERE codigo=2")
            ' The typed code gives exactly one message naming the yogurt.
            Assert.Contains("Yogur natural", ConDialogos(Sub() Teclear(f, "ABC")).Single())
            ' The refused code is not added.
            Assert.Equal(2, f.grid_Codigos.Rows.Count)
            Clic(f.cmdCancelarCod)
            ' cmdCancelarCod closes the barcode panel.
            Assert.False(f.fr_NuevoCodigo.Visible)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ColorEImagenTPV_SeEligenSeGuardanYSeQuitan()
        Dim f = AbrirProductos()
        ' The images folder is removed first: the file dialog under Mono does not take a typed
        ' path while it lists an existing start folder.
        If IO.Directory.Exists(Application.StartupPath & "/imagenes") Then IO.Directory.Delete(Application.StartupPath & "/imagenes", True)
        ' Sets up a 20 × 20 JPEG to be accepted and a file of 400 × 1024 + 1 = 409,601 zero bytes
        ' (VB array bounds are inclusive). The large file is over the 300Kb the refusal names.
        Dim origen = IO.Path.Combine(IO.Path.GetTempPath(), "productos-imagenes")
        IO.Directory.CreateDirectory(origen)
        Dim imagen = IO.Path.Combine(origen, "agua.jpg")
        Dim grande = IO.Path.Combine(origen, "grande.jpg")
        Using bmp As New Bitmap(20, 20)
            bmp.Save(imagen, Imaging.ImageFormat.Jpeg)
        End Using
        IO.File.WriteAllBytes(grande, New Byte(400 * 1024) {})
        Try
            ConDialogos(Sub() Clic(f.picColorTPV), Sub(d)
                                                       ' The dialog form's private owner field holds the
                                                       ' ColorDialog; its Color is set before OK, as a
                                                       ' user's pick would set it.
                                                       CType(Campo(d, "owner"), ColorDialog).Color = Color.Red
                                                       d.DialogResult = DialogResult.OK
                                                   End Sub)
            Assert.Equal(Color.Red.ToArgb(), f.picColorTPV.BackColor.ToArgb())
            ' The Tag keeps the colour's ARGB as text: opaque red, FF FF 00 00, is -65536 as a
            ' signed Int32.
            Assert.Equal("-65536", f.picColorTPV.Tag)
            Assert.True(f.frOkCancel.Visible, "guardar el color")
            ' The large file is refused with a message naming 300Kb, and the Tag stays empty.
            Assert.Contains("300Kb", ConDialogos(Sub() Clic(f.picImagenTPV), Sub(d) ElegirFichero(d, grande)).Last())
            Assert.Equal("", f.picImagenTPV.Tag)
            ConDialogos(Sub() Clic(f.picImagenTPV), Sub(d) ElegirFichero(d, imagen))
            ' An accepted image keeps its full chosen path in the Tag until saved.
            Assert.Equal(imagen, f.picImagenTPV.Tag)
            Assert.NotNull(f.picImagenTPV.Image)
            Assert.True(f.frOkCancel.Visible, "guardar")
            ' Saving shows no dialog. The colour is stored as its ARGB text and the image by file
            ' name only, after the file is copied under the program's folder.
            Assert.Empty(ConDialogos(Sub() Clic(f.cmdGuardar)))
            Assert.Equal("-65536", Valor("SELECT color FROM Productos.Productos WHERE codigo=1"))
            Assert.Equal("agua.jpg", Valor("SELECT imagen FROM Productos.Productos WHERE codigo=1"))
            Assert.True(IO.File.Exists(Application.StartupPath & CARPETA & "agua.jpg"))
            Assert.NotEqual("", f.picImagenTPV.Tag)
            ' Quitar clears each Tag, yet the picture box still holds an image afterwards.
            Clic(f.cmdQuitarColor)
            Assert.Equal("", f.picColorTPV.Tag)
            Clic(f.cmdQuitarImagen)
            Assert.Equal("", f.picImagenTPV.Tag)
            Assert.NotNull(f.picImagenTPV.Image)
        Finally
            f.Close()
            ' Removes the temporary source folder and the images folder that the save created.
            IO.Directory.Delete(origen, True)
            IO.Directory.Delete(Application.StartupPath & "/imagenes", True)
        End Try
    End Sub

    <Fact>
    Public Sub Interruptores_MuestranGuardarYCompuestoMuestraComponentes()
        Dim f = AbrirProductos()
        Try
            ' Switching to sale by weight counts as a change and shows the save panel.
            f.optPeso.Checked = True
            Assert.True(f.frOkCancel.Visible)
            Clic(f.cmdCancelar)
            ' Marking the product composite shows the components button, starts the timer that
            ' highlights it and shows the save panel. Unmarking hides the button and stops the
            ' timer.
            f.chkElaborado.Checked = True
            Assert.True(f.cmdComponentes.Visible)
            Assert.True(f.tmrResaltoBoton.Enabled)
            Assert.True(f.frOkCancel.Visible)
            f.chkElaborado.Checked = False
            Assert.False(f.cmdComponentes.Visible)
            Assert.False(f.tmrResaltoBoton.Enabled)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Editores_AlVolverRecarganYSeleccionan()
        Dim f = AbrirProductos()
        Try
            Dim anadir = Sub(d As Form, valores As Object())
                             ' The editor's grid is bound to its DataTable, so the row is added
                             ' there and made current. Aceptar then writes it and keeps its key in
                             ' codigo.
                             Dim editor = CType(d, Editores.frmTabla)
                             ' With DBNull as the key, the server assigns one and the editor's
                             ' RowUpdated handler copies it back into the row.
                             CType(editor.grid.DataSource, DataTable).Rows.Add(valores)
                             editor.grid.CurrentCell = editor.grid.Rows(editor.grid.Rows.Count - 1).Cells(1)
                             Clic(editor.Controls.OfType(Of Button)().Single(Function(b) b.Text = "Aceptar"))
                         End Sub
            ' PictureBox2 opens the suppliers editor, and the values fill Codigo, Nombre, Cuenta
            ' and IdTienda. On return the new supplier is selected and the other-suppliers list
            ' has three entries.
            ConDialogos(Sub() Clic(f.PictureBox2), Sub(d) anadir(d, {DBNull.Value, "Frutas Este", 0, 0}))
            Assert.Equal("Frutas Este", f.cbProveedor.Text)
            Assert.Equal(3, f.cbProveedorAux.Items.Count)
            ' The sections editor takes codigo, descripcion, idCliente and tienda. The list gains
            ' Panadería, but the screen keeps Bebidas.
            ConDialogos(Sub() Clic(f.PictureBox3), Sub(d) anadir(d, {DBNull.Value, "Panadería", 0, 0}))
            Assert.Equal("Bebidas", f.cbSeccion.Text)
            Assert.Equal(3, f.cbSeccion.Items.Count)
            ' Con gas is a subsection of section 1, Bebidas. The list then has two items and still
            ' shows Aguas.
            ConDialogos(Sub() Clic(f.PictureBox5), Sub(d) anadir(d, {DBNull.Value, "Con gas", 1}))
            Assert.Equal(2, f.cbSubSeccion.Items.Count)
            Assert.Equal("Aguas", f.cbSubSeccion.Text)
            ' The price-change screen opens without a modal loop, so the click returns and the
            ' form is found among the open forms.
            Clic(f.cmdCambioPrecios)
            Dim precios = Application.OpenForms.OfType(Of CambioPrecios.frmCambioPrecios)().Single()
            precios.Close()
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AyudaYSalir_AvisaDelFicheroQueFaltaYSaleConCancel()
        Dim f = AbrirProductos()
        Try
            ' With no help file there is one message naming productos.pdf and the startup folder.
            Dim aviso = ConDialogos(Sub() Clic(f.cmdAyuda)).Single()
            Assert.Contains("productos.pdf", aviso)
            Assert.Contains(Application.StartupPath, aviso)
            Clic(f.cmdSalir)
            ' cmdSalir ends with Cancel and leaves codigo at 0.
            Assert.Equal(DialogResult.Cancel, f.DialogResult)
            Assert.Equal(0L, f.codigo)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CajasNumericas_SoloNumerosConDosDecimalesYColorDeFoco()
        Dim f = AbrirProductos()
        Try
            f.txtPrecio.Text = "1.2"
            ' The caret sits after "1.2", where one decimal is already typed.
            f.txtPrecio.SelectionStart = 3
            Dim tecla = Function(c As Char) As Char
                            Dim e As New KeyPressEventArgs(c)
                            ' The filter accepts a key by leaving KeyChar as it is and rejects it
                            ' by setting ChrW(0).
                            Llamar(f, "FilterNumericKeyPress", f.txtPrecio, e)
                            Return e.KeyChar
                        End Function
            Assert.Equal("5"c, tecla("5"c))
            Assert.Equal(ChrW(0), tecla("a"c))
            ' A second decimal point is refused.
            Assert.Equal(ChrW(0), tecla("."c))
            f.txtPrecio.Text = "1.25"
            f.txtPrecio.SelectionStart = 4
            ' With two decimals already left of the caret, a third digit is refused; backspace (8)
            ' still passes.
            Assert.Equal(ChrW(0), tecla("7"c))
            Assert.Equal(ChrW(8), tecla(ChrW(8)))
            Llamar(f, "HighlightYellow", f.txtPrecio, EventArgs.Empty)
            ' Focus turns the box yellow, and leaving it restores white.
            Assert.Equal(Color.Yellow, f.txtPrecio.BackColor)
            Llamar(f, "RestoreWhiteBackground", f.txtPrecio, EventArgs.Empty)
            Assert.Equal(Color.White, f.txtPrecio.BackColor)
        Finally
            f.Close()
        End Try
    End Sub

End Class
