' Drives the product card of the main form. LoadProductGrid fills gridProductos with active
' products whose name contains the search text. ShowSelectedProduct then copies the current grid
' row into the edit controls, reading each cell by the column names that SELECT * returns. The
' focus handlers turn the edit and search controls yellow while they have focus and white again
' when they lose it, and four price and tax boxes accept keys only through the two-decimal numeric
' check. Shared state runs through _database, codigo, _esElaborado, _estaEnCR and _esModoLectura.
Imports System.Runtime.InteropServices
Imports System.IO
Imports Redimensionar.Redimensionar
Imports Utilidades.Utiles
Imports System.Drawing.Printing
Imports ConexionBD.ConexionBD
Imports Comprobaciones.Comprobaciones
Imports PermisosEmpleado
Imports FacturacionElectronicaPV
Imports Avisos
Imports Secciones

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private Sub LoadProductGrid(consulta As String)

        ' Each single quote is doubled so the text stays inside the LIKE literal, so a search for
        ' O'Neil becomes '%O''Neil%'. _esElaborado is appended as it stands.
        Dim sql As String = "SELECT * FROM Productos WHERE activo=1 AND nombre like '%" & Replace(consulta, "'", "''") & "%' AND elaborado = " & _esElaborado

        ' A client filter is added only when idCliente is greater than zero; at zero or below,
        ' every client's products are listed.
        If _database.idCliente > 0 Then

            sql &= " AND idCliente= " & _database.idCliente & " AND idCliente= " & _database.idCliente

        End If

        Dim data As DataTable = _database.ConsultaBD_DataTable(sql)
        gridProductos.DataSource = data
        Dim r As DataGridViewRow
        ' A row whose activo cell is 0 is tinted light yellow; a null activo keeps the default
        ' colour.
        For Each r In gridProductos.Rows
            If IsDBNull(r.Cells("activo").Value) = False Then
                If r.Cells("activo").Value = 0 Then
                    r.DefaultCellStyle.BackColor = Color.LightYellow
                End If
            End If
        Next


    End Sub


    Private Sub HighlightYellow(sender As Object, e As EventArgs) Handles txtObservaciones.GotFocus, txtCodigo.GotFocus,
txtCoste.GotFocus, txtDescripcion.GotFocus, txtImpuesto.GotFocus, cbProveedor.GotFocus, txtPrecio.GotFocus,
txtBuscaCodigo.GotFocus, txtBuscaNombre.GotFocus, cbSeccion.GotFocus, txtStockMinimo.GotFocus, txtStock.GotFocus,
txtCosteAux.GotFocus, cbProveedorAux.GotFocus, txtColumna.GotFocus, txtFila.GotFocus, txtPasillo.GotFocus,
txtBuscaColumna.GotFocus, txtBuscaFila.GotFocus, txtBuscaPasillo.GotFocus, txtSerie.GotFocus

        ' sender is an Object, so BackColor is resolved at run time; each control in the Handles
        ' list has that property.
        sender.BackColor = Color.Yellow


    End Sub


    Private Sub FilterNumericKeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCoste.KeyPress, txtImpuesto.KeyPress, txtPrecio.KeyPress, txtCosteAux.KeyPress

        ' The character returned by textoNumerico replaces the typed key, so whatever it returns
        ' is what the box receives.
        Dim com As New Comprobaciones.Comprobaciones

        'El último parámetro es el nº de decimales
        e.KeyChar = com.textoNumerico(e.KeyChar, sender, 2)

    End Sub


    Private Sub IgnoreKeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress


    End Sub


    Private Sub RestoreWhiteBackground(sender As Object, e As EventArgs) Handles txtObservaciones.LostFocus, txtCodigo.LostFocus,
txtCoste.LostFocus, txtDescripcion.LostFocus, txtImpuesto.LostFocus, cbProveedor.LostFocus, txtPrecio.LostFocus,
txtBuscaCodigo.LostFocus, txtBuscaNombre.LostFocus, cbSeccion.LostFocus, txtStockMinimo.LostFocus, txtStock.LostFocus,
txtCosteAux.LostFocus, cbProveedorAux.LostFocus, txtColumna.LostFocus, txtFila.LostFocus, txtPasillo.LostFocus,
txtBuscaColumna.LostFocus, txtBuscaFila.LostFocus, txtBuscaPasillo.LostFocus, txtSerie.LostFocus

        ' This handles the same controls as HighlightYellow, so any control tinted on focus
        ' returns to white when it loses focus.
        sender.BackColor = Color.White


    End Sub


    Private Sub ShowSelectedProduct()

        Dim indice As Long
        Dim r As DataGridViewRow

        ' _esModoLectura stays False while the controls are being filled and is set back to True
        ' only at the end of the method, whichever branch runs.
        _esModoLectura = False

        If gridProductos.Rows.Count > 0 Then

            ' With no current row, the first row is shown.
            If gridProductos.CurrentRow Is Nothing Then

                indice = 0
            Else

                indice = gridProductos.CurrentRow.Index

            End If

            r = gridProductos.Rows(indice)

            ' codigo is kept in the shared field and is used again below as the idProducto key for
            ' cambioPrecios.
            codigo = r.Cells("codigo").Value


            ' A null text column becomes an empty string, while null numeric columns (cost, price,
            ' stock) show FORMATO.
            txtCodigo.Text = IIf(IsDBNull(r.Cells("codigoBarra").Value), "", r.Cells("codigoBarra").Value)
            txtDescripcion.Text = IIf(IsDBNull(r.Cells("nombre").Value), "", r.Cells("nombre").Value)
            txtCoste.Text = IIf(IsDBNull(r.Cells("precioCompra").Value), FORMATO, r.Cells("precioCompra").Value)
            txtPrecio.Text = IIf(IsDBNull(r.Cells("precioSinIva").Value), FORMATO, r.Cells("precioSinIva").Value)
            txtImpuesto.Text = IIf(IsDBNull(r.Cells("impuesto").Value), "", r.Cells("impuesto").Value)
            txtObservaciones.Text = IIf(IsDBNull(r.Cells("observaciones").Value), "", r.Cells("observaciones").Value)
            cbProveedor.SelectedValue = IIf(IsDBNull(r.Cells("idProveedor").Value), 0, r.Cells("idProveedor").Value)
            'Ponemos el valor de la combo de sección
            cbSeccion.SelectedValue = IIf(IsDBNull(r.Cells("idFamilia").Value), 0, r.Cells("idFamilia").Value)
            ' The subsection list is rebuilt for the chosen section before cbSubSeccion is given
            ' its value, so that value is set against the list for this product's section.
            LoadSubSecciones(cbSeccion.SelectedValue)
            'Ahora asignamos el valor al combo de subsecciones que hemos rellenado con los valores de la sección
            cbSubSeccion.SelectedValue = IIf(IsDBNull(r.Cells("idSubSeccion").Value), 0, r.Cells("idSubSeccion").Value)
            'Ponemos el número de unidades que tenemos en el stock
            txtStock.Text = IIf(IsDBNull(r.Cells("unidades").Value), FORMATO, r.Cells("unidades").Value)
            txtStockMinimo.Text = IIf(IsDBNull(r.Cells("stockMinimo").Value), FORMATO, r.Cells("stockMinimo").Value)
            ' A null activo shows as checked and a null elaborado as unchecked.
            chkActivo.Checked = IIf(IsDBNull(r.Cells("activo").Value), True, r.Cells("activo").Value)
            chkElaborado.Checked = IIf(IsDBNull(r.Cells("elaborado").Value), False, r.Cells("elaborado").Value)


            'La localización física dentro del almacén
            txtPasillo.Text = IIf(IsDBNull(r.Cells("pasillo").Value), "", r.Cells("pasillo").Value)
            txtFila.Text = IIf(IsDBNull(r.Cells("fila").Value), "", r.Cells("fila").Value)
            txtColumna.Text = IIf(IsDBNull(r.Cells("columna").Value), "", r.Cells("columna").Value)
            txtSerie.Text = IIf(IsDBNull(r.Cells("nserie").Value), "", r.Cells("nserie").Value)

            'Para que no me dispare el evento ponemos un valor inicial que luego cambiaremos
            optUnidades.Checked = True

            'Si el producto es de balanza marcamos el peso
            If IsDBNull(r.Cells("masa").Value) = False Then

                ' optUnidades was set first, so any masa value other than 1, or a null, leaves the
                ' product in units.
                If r.Cells("masa").Value = 1 Then optPeso.Checked = True

            End If

            'Ahora comprobamos si el producto tiene una imagen asignada al TPV para cargarla en lugar del color
            'Primero cargamos el color

            'Lo ponemos todo por defecto, si no es imagen
            picColorTPV.Tag = ""
            ' Gray with an empty Tag is the default. A non-empty colour column is read as a packed
            ' ARGB integer, so -65536 gives opaque red.
            picColorTPV.BackColor = Color.Gray

            If IsDBNull(r.Cells("color").Value) = False Then

                If r.Cells("color").Value.ToString.Length > 0 Then

                    'Contiene un color
                    picColorTPV.Tag = r.Cells("color").Value
                    picColorTPV.BackColor = Color.FromArgb(CInt(r.Cells("color").Value))

                End If

            End If


            'Ahora por debajo tendremos la imagen, ésta prevalecerá sobre el color
            'Mostramos la imagen del producto, si la tiene
            Dim imagen As String

            imagen = ""

            picImagenTPV.Image = Nothing

            ' The image path is StartupPath & CARPETA & file name. If the file does not exist, the
            ' path is reset to empty, so nothing is loaded and the Tag keeps "" for later
            ' comparison.
            If IsDBNull(r.Cells("imagen").Value) = False Then

                If r.Cells("imagen").Value.ToString.Length > 0 Then

                    'Contiene una imagen
                    imagen = Application.StartupPath & CARPETA & r.Cells("imagen").Value

                    If File.Exists(imagen) = False Then

                        imagen = ""

                    End If


                End If

            End If


            If imagen.Length > 0 Then

                'Mostramos la imagen en el pic
                picImagenTPV.Load(imagen)

            End If

            'La guardamos para saber si se ha cambiado
            picImagenTPV.Tag = imagen

            ' The "elaborated" label follows the checkbox that was just set from the row.
            lblProdElaborado.Visible = chkElaborado.Checked

            txtStock.ReadOnly = False

            'Limpiamos las cajas de texto de búsqueda
            txtBuscaCodigo.Text = ""
            txtBuscaNombre.Text = ""
            txtBuscaColumna.Text = ""
            txtBuscaFila.Text = ""
            txtBuscaPasillo.Text = ""

            ' Suppliers are reloaded, then both search combos are left with no selection.
            LoadSuppliers()

            'Evitamos que nos dispare el evento
            cbProveedorBusca.SelectedIndex = -1

            cbSeccionBusca.SelectedIndex = -1

            r = Nothing


            ' Only when _estaEnCR is set, the tax fields come from the first cambioPrecios row for
            ' this product. With no row, these controls keep whatever they already showed.
            If _estaEnCR Then

                Dim strSQL As String
                Dim dr As DataTableReader


                strSQL = "select * from cambioPrecios where idProducto=" & codigo

                dr = _database.ConsultaBD_DataTableReader(strSQL)

                If dr.Read Then

                    cmbTipoProdCR.Text = IIf(IsDBNull(dr("tipoProduto")), "Seleccione..", dr("tipoProduto"))
                    cmbCodImpCR.Text = IIf(IsDBNull(dr("codImpuesto")), TT_GENERAL, dr("codImpuesto"))
                    txtCodCabys.Text = IIf(IsDBNull(dr("codCabys")), "", dr("codCabys"))
                    cmbCodTarifaImpuesto.Text = IIf(IsDBNull(dr("codTarifaImpuesto")), TT_GENERAL, dr("codTarifaImpuesto"))

                End If

                ' The reader is closed whether or not a row was found.
                dr.Close()


            End If


        Else

            ' An empty grid clears the form through LimpiarCampos instead of reading a row.
            LimpiarCampos()

        End If

        _esModoLectura = True

    End Sub


End Class
