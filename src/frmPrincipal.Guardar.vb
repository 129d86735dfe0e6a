Imports FacturacionElectronicaPV
Imports Avisos
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on a click in any product cell, including the column header, where RowIndex is -1. It
    ''' makes the row's "nombre" cell current, then ShowSelectedProduct displays that product.
    ''' </summary>
    Private Sub SelectGridRow(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridProductos.CellClick
        Dim fila As Integer = e.RowIndex
        ' A header click (-1) or an index past the last row falls back to the first row. For
        ' example, a header click on a three-row grid selects row 0.
        If (fila < 0) Or (fila >= Me.gridProductos.Rows.Count) Then
            fila = 0
        End If

        If fila > -1 Then
            ' The selection is cleared first so that the earlier selection does not remain next to
            ' the new current cell.
            Me.gridProductos.ClearSelection()
            Me.gridProductos.CurrentCell = Me.gridProductos.Rows(fila).Cells("nombre")
            Me.gridProductos.Refresh()
            ShowSelectedProduct()
        End If
    End Sub

    ''' <summary>
    ''' Returns one more than the highest codigo in Productos. For example, codes 1, 2 and 7 give 8,
    ''' and an empty table, where MAX is NULL, gives 1. If no row can be read, the result stays 0.
    ''' </summary>
    Private Function GetNextCode() As Long
        Dim codigoNuevo As Long = 0
        Dim sQuery As String = "SELECT Max(codigo) as 'codigo' FROM Productos "

        ' Without a positive idCliente, the maximum is taken over every client's rows.
        If (Me._database.idCliente > 0) Then
            sQuery = sQuery & " WHERE idCliente=" & Me._database.idCliente
        End If

        Dim reader As DataTableReader = Me._database.ConsultaBD_DataTableReader(sQuery)

        If (reader.Read()) Then
            ' A NULL maximum becomes 0 before the increment, so the first product of a client gets
            ' code 1.
            codigoNuevo = CLng(IIf(IsDBNull(reader("codigo")), 0, reader("codigo")))
            codigoNuevo = codigoNuevo + 1
        End If

        Return codigoNuevo
    End Function

    ''' <summary>
    ''' Returns False and shows a message when another product already uses the barcode typed in
    ''' txtCodigo. The form's own codigo is excluded, so saving an unchanged product does not clash
    ''' with itself. SaveProduct passes the current code as text, which is parsed to a number for
    ''' the second lookup.
    ''' </summary>
    Private Function CheckCodeAvailable(Optional ByVal codigoBarraAnterior As String = "") As Boolean
        Dim correcto As Boolean = True
        Dim codigo As String = Me.txtCodigo.Text
        ' Single quotes are removed, not doubled, so "AB'C" is looked up as "ABC".
        codigo = codigo.Replace("'", "")
        Dim sQuery As String = "SELECT top 1 * FROM Productos WHERE codigoBarra= '" & codigo & "' AND codigo <> " & Me.codigo
        ' The shop filter applies only when idCliente is positive. With idCliente 0, the products
        ' of every client and shop are checked.
        If (Me._database.idCliente > 0) Then
            sQuery = sQuery & " AND idCliente = " & Me._database.idCliente
            If Me._database.tienda > 0 Then
                sQuery = sQuery & " AND tienda = " & Me._database.tienda
            End If
        End If
        Dim reader As DataTableReader = Me._database.ConsultaBD_DataTableReader(sQuery)
        ' Any row found means the barcode is taken, and the message names the product that holds
        ' it.
        If (reader.Read()) Then
            correcto = False
            MsgBox("El código de barras del producto /" & reader("nombre"), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Error")
        End If
        If (correcto = True) Then
            ' No previous code that is a number leaves 0 here, which is no product's code, so none
            ' is left out.
            Dim codigoAnteriorNumerico As Long
            Long.TryParse(codigoBarraAnterior, codigoAnteriorNumerico)
            sQuery = "SELECT top 1 * FROM Productos WHERE tipo='" & codigo & "' AND codigo <> " & codigoAnteriorNumerico
            If (Me._database.idCliente > 0) Then
                sQuery = sQuery & " AND idCliente = " & Me._database.idCliente & " AND idCliente = " & Me._database.idCliente
                If Me._database.tienda > 0 Then
                    sQuery = sQuery & " AND tienda = " & Me._database.tienda & " AND tienda = " & Me._database.tienda
                End If
            End If
            reader = Me._database.ConsultaBD_DataTableReader(sQuery)
            If (reader.Read()) Then
                correcto = False
                ' A match on the product being edited gets a different message from a match on
                ' another product, but both refuse the save.
                If reader("codigo") <> Me.codigo Then
                    MsgBox("El código de barras del producto /" & reader("nombre"), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Error")
                Else
                    MsgBox("No se ha detectado cambios en el código de barras.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Error")
                End If

            End If
        End If
        Return correcto
    End Function

    ''' <summary>
    ''' Checks the required fields in a fixed order: name, supplier, section, price, cost, tax. On
    ''' the first one missing, it shows that field's message, moves focus there and returns False.
    ''' True comes back only when all are filled. The VeriFactu tax check runs before them and
    ''' returns at once.
    ''' </summary>
    Private Function ValidateInput() As Boolean
        Dim correcto As Boolean = False

        If txtImpuesto.Text.Length > 0 Then
            ' A tax rate outside ComprobarImpuestoVF's list stops validation before the other
            ' fields are looked at. An empty tax box skips this check and is reported later as
            ' missing.
            If _veriFactuActivo Then
                Dim connectionVF As ConexionNet = New ConexionNet(_database.conexion)
                ' With AndAlso, the rate is tested only when the VeriFactu consent is active.
                If (FuncionesComunes.TieneActivadoConsentimientoVeriFactu(connectionVF) = True) AndAlso (ComprobarImpuestoVF(CDbl(Me.txtImpuesto.Text)) = False) Then
                    MsgBox("El Impuesto " & CDbl(Me.txtImpuesto.Text) & " no está disponible para el ámbito de aplicación del producto.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Error")
                    txtImpuesto.Focus()
                    Return False
                End If
            End If

        End If

        If txtDescripcion.Text.Length > 0 Then
            ' Comparing "SelectedIndex = -1" with False means an item is chosen.
            If (cbProveedor.SelectedIndex = -1) = False Then
                If (cbSeccion.SelectedIndex = -1) = False Then
                    If txtPrecio.Text.Length > 0 Then
                        If txtCoste.Text.Length > 0 Then
                            If txtImpuesto.Text.Length > 0 Then
                                correcto = True
                            Else
                                MsgBox("Es obligatorio elegir el Impuesto para el Producto.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Error")
                                Me.txtImpuesto.Focus()
                            End If
                        Else
                            MsgBox("Es obligatorio ingresar el Coste del Producto.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Error")
                            Me.txtCoste.Focus()
                        End If
                    Else
                        MsgBox("Es obligatorio ingresar el Precio del Producto.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Error")
                        Me.txtPrecio.Focus()
                    End If
                Else
                    MsgBox("Es obligatorio elegir la Seccion del Producto.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Error")
                    Me.cbSeccion.Focus()

                End If
            Else
                MsgBox("Es obligatorio elegir el Proveedor del Producto.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Error")
                Me.cbProveedor.Focus()
            End If
        Else
            MsgBox("Es obligatorio ingresar un Nombre para el Producto.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Error")
            Me.txtDescripcion.Focus()
        End If

        Return correcto

    End Function

    ''' <summary>
    ''' Reads tipoVerifactu from the first configuracion row: "S" gives True and any other value
    ''' gives False. When the table has no row, it inserts one set to "S" and returns True, so the
    ''' setting starts as on and later calls read the stored row.
    ''' </summary>
    Public Function TieneActivadoVeriFactu() As Boolean
        Dim verifactu As Boolean
        Dim reader As DataTableReader = Me._database.ConsultaBD_DataTableReader("SELECT TOP 1 tipoVerifactu FROM configuracion ")

        If (reader.Read()) Then
            If (reader("tipoVerifactu") = "S") Then
                verifactu = True
            Else
                verifactu = False
            End If
        Else
            verifactu = True
            Me._database.GrabacionBD("INSERT INTO configuracion (tipoVerifactu) VALUES('S')")
        End If

        reader.Close()
        Return verifactu
    End Function

    ''' <summary>
    ''' Only the rates 21, 10, 4 and 0 pass. The comparison is exact, so 21.5 or 20.999 gives False.
    ''' </summary>
    Public Function ComprobarImpuestoVF(impTmp As Double) As Boolean
        Select Case impTmp
            Case 21.0, 10.0, 4.0, 0.0
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' A new product is started only when ComprobarLimiteItems returns False for "limiteProductos"
    ''' and ComprobarPermiso allows cmdNuevo. When the limit check returns True, the frmAvisoLimite
    ''' notice is shown instead.
    ''' </summary>
    Private Sub OnNewProduct(sender As Object, e As EventArgs) Handles cmdNuevo.Click
        If Me._utilities.ComprobarLimiteItems("limiteProductos") = False Then
            If ComprobarPermiso(Me.cmdNuevo.Name) = True Then
                'Ponemos la variable _puedeModificar como cierto -> el producto que se está dando de alta se puede editar
                Me._puedeModificar = True
                Me.LimpiarCampos()
                Me.SetButtonsVisible(True)
                ' Stock can be typed in for the product being created.
                Me.txtStock.ReadOnly = False
                Me.txtCodigo.Focus()
            End If

        Else
            Dim frmAviso As New frmAvisoLimite("limiteProductos")
            frmAviso.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' The barcode box filters for that exact barcode and, when nothing in the bound list matches,
    ''' reloads the grid through LoadProductGrid with the typed text. The name box only filters.
    ''' Both compare whole values, so part of a name shows no rows until it matches exactly.
    ''' </summary>
    Private Sub FilterTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBuscaCodigo.TextChanged, txtBuscaNombre.TextChanged
        If sender Is txtBuscaCodigo Then
            Dim encontrados As Long = Filtrar_DataGridView(sender.Text, "codigoBarra", gridProductos)
            If encontrados = 0 Then
                Me.LoadProductGrid(sender.Text)
            End If
        Else
            Filtrar_DataGridView(sender.Text, "nombre", gridProductos)
        End If
    End Sub

    ''' <summary>
    ''' Sets an equality filter on campo in the shared _bindingProductos and returns how many rows
    ''' remain. Empty text clears the filter, so every row shows. The pasillo, fila and columna
    ''' boxes call this too, and each call replaces the filter set before instead of adding to it.
    ''' </summary>
    Public Function Filtrar_DataGridView(ByVal texto As String, ByVal campo As String, ByVal DataGridView As DataGridView) As Integer
        If (Me._bindingProductos.DataSource Is System.DBNull.Value) Then
            Return 0
        End If

        Try
            Dim myfilter As String = String.Empty
            If texto.Length > 0 Then
                ' Quotes are doubled for the filter expression, so O'Neil becomes nombre
                ' ='O''Neil'.
                myfilter = campo + " ='" + texto.Replace("'", "''") + "'"
            End If
            Me._bindingProductos.Filter = myfilter
            DataGridView.DataSource = Me._bindingProductos.DataSource
            Me.ResaltarCeldasVacias()
            Return Me._bindingProductos.Count
        Catch ex As Exception
            Return 0
        End Try
    End Function
End Class

Partial Public Class frmPrincipal

    Private Sub OnSeccionBuscaChanged(sender As Object, e As EventArgs) Handles cbSeccionBusca.SelectedIndexChanged
        ' Index -1 (set while a product is shown) filters nothing; "TODAS" (0) shows all.
        If cbSeccionBusca.SelectedIndex > -1 AndAlso IsNumeric(cbSeccionBusca.SelectedValue) Then
            Filtrar_DataGridViewXSeccion(CLng(cbSeccionBusca.SelectedValue), gridProductos)
        End If
    End Sub

    Private Sub OnProveedorBuscaChanged(sender As Object, e As EventArgs) Handles cbProveedorBusca.SelectedIndexChanged
        ' Index -1 (set while a product is shown) filters nothing; "Todos" (0) shows all.
        If cbProveedorBusca.SelectedIndex > -1 AndAlso IsNumeric(cbProveedorBusca.SelectedValue) Then
            Filtrar_DataGridViewXProveedor(CLng(cbProveedorBusca.SelectedValue), gridProductos)
        End If
    End Sub

    ''' <summary>
    ''' Blank or whitespace-only text becomes DBNull, stored as NULL. Any other text goes through
    ''' CDbl under the current culture.
    ''' </summary>
    Private Function NumeroONulo(texto As String) As Object
        If texto.Trim().Length = 0 Then Return DBNull.Value
        Return CDbl(texto)
    End Function

    ''' <summary>
    ''' The steps run in order: validation, barcode check, image copy, insert or update, the extra
    ''' row for _estaEnCR, then reload and reselect. A False from either check ends the save with
    ''' nothing written.
    ''' </summary>
    Private Sub SaveProduct(sender As Object, e As EventArgs) Handles cmdGuardar.Click
        If ValidateInput() = False Then Exit Sub
        If CheckCodeAvailable(CStr(codigo)) = False Then Exit Sub

        ' The till image is copied under CARPETA and stored by its file name.
        Dim imagen As String = ""
        Dim origen As String = CStr(picImagenTPV.Tag)
        If origen.Length > 0 Then
            imagen = IO.Path.GetFileName(origen)
            Dim destino As String = Application.StartupPath & CARPETA & imagen
            ' Comparing full paths keeps an image already in the folder from being copied onto
            ' itself. The copy overwrites a file of the same name, so two different images both
            ' named logo.png end up as one file.
            If IO.Path.GetFullPath(origen) <> IO.Path.GetFullPath(destino) Then
                IO.Directory.CreateDirectory(Application.StartupPath & CARPETA)
                IO.File.Copy(origen, destino, True)
            End If
        End If

        ' The values go in as named parameters, so quotes in the name or notes need no escaping.
        ' @masa is 1 when sold by weight and 0 otherwise.
        Dim valores As New Dictionary(Of String, Object) From {
            {"@codigoBarra", txtCodigo.Text}, {"@nombre", txtDescripcion.Text}, {"@precioCompra", CDbl(txtCoste.Text)},
            {"@precioSinIva", CDbl(txtPrecio.Text)}, {"@impuesto", CDbl(txtImpuesto.Text)}, {"@observaciones", txtObservaciones.Text},
            {"@idProveedor", cbProveedor.SelectedValue}, {"@idFamilia", cbSeccion.SelectedValue}, {"@idSubSeccion", cbSubSeccion.SelectedValue},
            {"@unidades", NumeroONulo(txtStock.Text)}, {"@stockMinimo", NumeroONulo(txtStockMinimo.Text)}, {"@activo", chkActivo.Checked},
            {"@elaborado", chkElaborado.Checked}, {"@pasillo", txtPasillo.Text}, {"@fila", txtFila.Text}, {"@columna", txtColumna.Text},
            {"@nserie", txtSerie.Text}, {"@masa", If(optPeso.Checked, 1, 0)}, {"@color", CStr(picColorTPV.Tag)}, {"@imagen", imagen}}
        Dim campos As String = "codigoBarra=@codigoBarra, nombre=@nombre, precioCompra=@precioCompra, precioSinIva=@precioSinIva, impuesto=@impuesto, " &
            "observaciones=@observaciones, idProveedor=@idProveedor, idFamilia=@idFamilia, idSubSeccion=@idSubSeccion, unidades=@unidades, " &
            "stockMinimo=@stockMinimo, activo=@activo, elaborado=@elaborado, pasillo=@pasillo, fila=@fila, columna=@columna, nserie=@nserie, " &
            "masa=@masa, color=@color, imagen=@imagen"

        ' A product with codigo 0 (new or copied) is inserted under the next free code.
        If codigo = 0 Then
            ' The new code is kept in codigo, so after this save the form holds the new product's
            ' code, and a second save updates that product instead of inserting again.
            codigo = GetNextCode()
            valores.Add("@codigo", codigo)
            valores.Add("@idCliente", _database.idCliente)
            valores.Add("@tienda", _database.tienda)
            _database.GrabacionBD("INSERT INTO Productos SET codigo=@codigo, idCliente=@idCliente, tienda=@tienda, " & campos, valores)
        Else
            valores.Add("@codigo", codigo)
            _database.GrabacionBD("UPDATE Productos SET " & campos & " WHERE codigo=@codigo", valores)
        End If

        If _estaEnCR Then
            ' REPLACE INTO removes any existing row that clashes on a unique key and writes this
            ' one, so saving twice leaves one row with the latest values.
            _database.GrabacionBD("REPLACE INTO cambioPrecios (idProducto, tipoProduto, codImpuesto, codCabys, codTarifaImpuesto) VALUES (@codigo, @tipo, @impuesto, @cabys, @tarifa)",
                New Dictionary(Of String, Object) From {{"@codigo", codigo}, {"@tipo", cmbTipoProdCR.Text}, {"@impuesto", cmbCodImpCR.Text}, {"@cabys", txtCodCabys.Text}, {"@tarifa", cmbCodTarifaImpuesto.Text}})
        End If

        ' The grid reloads and the saved product is shown.
        Dim guardado As Long = codigo
        CargarProductos()
        For Each fila As DataGridViewRow In gridProductos.Rows
            ' The loop does not stop at the match. If the saved product is not in the reloaded
            ' grid, the current cell stays where the reload left it.
            If CLng(fila.Cells("codigo").Value) = guardado Then gridProductos.CurrentCell = fila.Cells("nombre")
        Next
        ShowSelectedProduct()
        lblDescClonar.Visible = False
        SetButtonsVisible(False)
    End Sub

End Class
