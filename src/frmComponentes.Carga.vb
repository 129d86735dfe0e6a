' The load handler fills the product grid, the components of the current parent code, the supplier
' search combo and the sections, in that order. The product table is bound both to gridProductos
' and to the shared _bindingSource, and each filter function narrows it by setting that source's
' Filter and rebinding the grid. The name, code, row, column and aisle boxes each filter one
' column. A code search that leaves exactly one match reloads the grid from the database for that
' code.
Imports System.Net.NetworkInformation
Imports System.Security
Imports System.Data.SqlClient
Imports ConexionBD.ConexionBD
Imports Utilidades.Utilidades
Imports Redimensionar.Redimensionar
Imports Comprobaciones.Comprobaciones
Imports PermisosEmpleado.PermisosEmpleado

Partial Public Class frmComponentes
    Inherits Form

#Region "Declaraciones"

#End Region

#Region "Inicio"


    ''' <summary>
    ''' LoadProductos runs first because the filter functions return -1 until it has given
    ''' _bindingSource a data source.
    ''' </summary>
    Private Sub frmComponentes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadProductos()
        LoadComponentes()
        LoadProveedoresBusca()
        LoadSections()

    End Sub


    Private Sub LoadComponentes()

        Dim strselect As String
        ' The parent code is appended directly after the query text, so that text must end where
        ' the value belongs.
        strselect = GRAPH_Script_ConsultaComponentes_DataTable & _parentCode
        strselect = strselect & " ORDER BY pc.CodComponente"
        Dim dt As DataTable

        dt = _database.ConsultaBD_DataTable(strselect)
        gridComponentes.DataSource = dt

        ' The totals restart at 0 and are summed through the Text property, which VB converts to a
        ' number at each step, rounding each sum to 2 decimals: price 2.5 × 3 then 1.25 × 2 gives
        ' 7.5, then 10.
        txtPrecio.Text = 0
        txtCoste.Text = 0

        For Each rwProducto As DataGridViewRow In gridComponentes.Rows
            If IsDBNull(rwProducto.Cells(CLM_client_Precio).Value) = True Then
                'hacer nada
            Else
                txtPrecio.Text = Math.Round(txtPrecio.Text + rwProducto.Cells(CLM_client_Precio).Value * rwProducto.Cells("Cantidad").Value, 2)
            End If

            ' After the loop the totals hold the price and the cost of all the components, each
            ' times its quantity; a null price or cost counts as 0.
            If IsDBNull(rwProducto.Cells(CLM_bar_Coste).Value) = True Then
                'hacer nada
            Else
                txtCoste.Text = Math.Round(txtCoste.Text + rwProducto.Cells(CLM_bar_Coste).Value * rwProducto.Cells("Cantidad").Value, 2)


            End If

        Next

        ' The description and code headers keep their alignment, and every other header is
        ' right-aligned.
        For Each columna As DataGridViewColumn In gridComponentes.Columns
            If gridComponentes.Columns(CLM_bar_Descripcion).Index = columna.Index Or
                gridComponentes.Columns(CLM_client_Cod).Index = columna.Index Then
            Else

                columna.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            End If


        Next


    End Sub

    Private Sub LoadProductos()
        Dim strselect As String
        strselect = GRAPH_Script_ConsultaProductos_DataTable
        ' A positive idCliente limits the products to that client; zero or less loads them all.
        If _database.idCliente > 0 Then
            strselect = strselect & " AND p.bar_idCliente = " & _database.idCliente

        End If


        strselect = strselect & " ORDER BY p.bar_Descripcion"

        Dim dt As DataTable


        dt = _database.ConsultaBD_DataTable(strselect)

        gridProductos.DataSource = dt
        ' The same table backs the grid and _bindingSource, so later filters start from the full
        ' product list.
        _bindingSource.DataSource = dt

        HighlightEmptyPriceRows()

        For Each columna As DataGridViewColumn In gridProductos.Columns
            If gridProductos.Columns(CLM_bar_Descripcion).Index = columna.Index Or
                gridProductos.Columns(CLM_client_Cod).Index = columna.Index Then
            Else
                columna.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            End If


        Next

    End Sub

    ''' <summary>
    ''' Rows whose alert flag is True are tinted light yellow. Null or False flags leave a row's
    ''' colour as it was.
    ''' </summary>
    Private Sub HighlightEmptyPriceRows()

        For Each rwProducto As DataGridViewRow In gridProductos.Rows
            If IsDBNull(rwProducto.Cells(CLM_bar_alerta_producto2).Value) = True Then
                'hacer nada
            Else

                If rwProducto.Cells(CLM_bar_alerta_producto2).Value = True Then
                    rwProducto.DefaultCellStyle.BackColor = System.Drawing.Color.LightYellow
                End If

            End If
        Next

    End Sub

    Private Sub OnSearchTextChanged(ByVal sender As System.Object,
                      ByVal e As System.EventArgs) Handles _
                      txtBuscaNombre.TextChanged, txtBuscaCodigo.TextChanged


        ' Any sender other than the code box filters on the description column.
        If sender IsNot txtBuscaCodigo Then 'Si No es Busqueda por codigo FILTRA 


            Filtrar_DataGridView(sender.text, CLM_bar_Descripcion, gridProductos)

        Else
            Dim Cantidad As Integer


            Cantidad = Filtrar_DataGridView(sender.text, CLM_bar_Cod, gridProductos)

            ' Only a single match reloads from the database; zero, several or -1 (failure) keep
            ' the filtered view.
            If Cantidad = 1 Then

                LoadProductosByCliente(sender.text)

            End If

        End If

    End Sub


    ''' <summary>
    ''' Replaces the grid's source with the query result but leaves _bindingSource alone, so the
    ''' next filter call rebinds the grid to the full table. Flagged rows here turn light green, not
    ''' yellow.
    ''' </summary>
    Private Sub LoadProductosByCliente(codigo As String)

        Dim codbar As String
        ' Doubling quotes keeps the code inside the SQL literal: ab'c becomes ab''c.
        codbar = Replace(codigo, "'", "''")

        Dim strselect As String
        strselect = GRAPH_Script_ConsultaProductos_DataTableXcodigo1 & codbar & GRAPH_Script_ConsultaProductos_DataTableXcodigo2
        If _database.idCliente > 0 Then
            strselect = strselect & " and p.bar_idCliente = " & _database.idCliente

        End If

        Dim dt As DataTable

        dt = _database.ConsultaBD_DataTable(strselect)


        gridProductos.DataSource = dt

        For Each rwProducto As DataGridViewRow In gridProductos.Rows
            If IsDBNull(rwProducto.Cells(CLM_bar_alerta_producto2).Value) = True Then
                'hacer nada
            Else

                If rwProducto.Cells(CLM_bar_alerta_producto2).Value = True Then
                    rwProducto.DefaultCellStyle.BackColor = System.Drawing.Color.LightGreen
                End If

            End If
        Next



    End Sub

    Public Function Filtrar_DataGridView(texto As String, ByVal campo As String, DataGridView As DataGridView) As Integer

        ' Returns -1 when no products are loaded, and also when any later step throws.
        If _bindingSource.DataSource Is Nothing Then
            Return -1
        End If

        Try


            Dim filtro As String = String.Empty
            ' Empty text leaves the filter empty, which shows every row.
            If texto.Length > 0 Then

                ' Doubling quotes keeps the text inside the filter literal, brackets keep [, ], *
                ' and % literal, and % on both sides means "contains": typing O'Neil gives
                ' campo like '%O''Neil%'.
                filtro = campo & " like '%" & System.Text.RegularExpressions.Regex.Replace(Replace(texto, "'", "''"), "[\[\]*%]", "[$0]") & "%'"

            End If

            _bindingSource.Filter = filtro

            ' The binding source applies its filter to the table's default view, which a grid
            ' bound to the table also shows. Rebinding therefore displays the filtered rows and
            ' undoes a reload from LoadProductosByCliente.
            DataGridView.DataSource = _bindingSource.DataSource
            HighlightEmptyPriceRows()

            ' Count is the number of rows that pass the filter.
            Return _bindingSource.Count
        Catch ex As Exception
        End Try
        Return -1


    End Function

    Public Function Filtrar_DataGridViewXProveedor(codProv As Long, DataGridView As DataGridView) As Integer

        If _bindingSource.DataSource Is Nothing Then
            Return -1
        End If

        Try
            Dim filtro As String = String.Empty
            ' 0, the blank entry added to the supplier list, and -1, no selection, both clear the
            ' filter.
            If codProv = 0 Or codProv = -1 Then


                filtro = ""
            Else

                ' The numeric code is appended straight onto the constant's text to form the
                ' filter expression.
                filtro = GRAPH_CLM_client_CodProv & codProv
            End If


            _bindingSource.Filter = filtro

            DataGridView.DataSource = _bindingSource.DataSource

            Return _bindingSource.Count
        Catch ex As Exception
        End Try
        Return -1


    End Function

    ''' <summary>
    ''' Works like the supplier filter, but on the section code.
    ''' </summary>
    Public Function Filtrar_DataGridViewXSeccion(codSeccion As Long, DataGridView As DataGridView) As Integer

        If _bindingSource.DataSource Is Nothing Then
            Return -1
        End If

        Try
            Dim filtro As String = String.Empty
            If codSeccion = 0 Or codSeccion = -1 Then


                filtro = ""
            Else

                filtro = GRAPH_CLM_client_CodSeccion & codSeccion
            End If


            _bindingSource.Filter = filtro

            DataGridView.DataSource = _bindingSource.DataSource

            Return _bindingSource.Count
        Catch ex As Exception
        End Try
        Return -1


    End Function



#End Region

    Private Sub LoadProveedoresBusca()


        Dim strProveedores As String
        strProveedores = GRAPH_script_ConsultaProveedores_Dt_sincurrency

        If _database.idCliente > 0 Then
            strProveedores = strProveedores & " AND p.bar_idCliente = " & _database.idCliente

            ' The store condition is added only under a client, and only when tienda is negative.
            If _database.tienda < 0 Then
                strProveedores = strProveedores & " AND p.IdTienda = " & _database.tienda
            End If

        End If

        Dim dtProveedores As DataTable
        dtProveedores = _database.ConsultaBD_DataTable(strProveedores)

        ' The blank entry is given as code then name, so the table's first two columns must accept
        ' 0 and "".
        dtProveedores.Rows.Add(New Object() {0, ""})
        ' Sorted by code, the blank entry is first: index 0, and where a cleared combo falls back.
        dtProveedores.DefaultView.Sort = CLM_client_Codigo


        cbProveedorBusca.DataSource = dtProveedores


        cbProveedorBusca.DisplayMember = CLM_client_Nombre
        cbProveedorBusca.ValueMember = CLM_client_Codigo
        cbProveedorBusca.SelectedIndex = 0


    End Sub

    ''' <summary>
    ''' Row, column and aisle each set the whole Filter, so only the most recently changed box's
    ''' condition applies.
    ''' </summary>
    Private Sub OnBuscaFilaChanged(sender As Object, e As EventArgs) Handles txtBuscaFila.TextChanged

        Filtrar_DataGridView(sender.text, CLM_Fila, gridProductos)

    End Sub
    Private Sub OnBuscaColumnaChanged(sender As Object, e As EventArgs) Handles txtBuscaColumna.TextChanged

        Filtrar_DataGridView(sender.text, CLM_Columna, gridProductos)

    End Sub
    Private Sub OnBuscaPasilloChanged(sender As Object, e As EventArgs) Handles txtBuscaPasillo.TextChanged

        Filtrar_DataGridView(sender.text, CLM_Pasillo, gridProductos)

    End Sub
    ''' <summary>
    ''' Each box is set to empty, which fires its TextChanged handler, and each combo is set to no
    ''' selection.
    ''' </summary>
    Public Sub LimpiarBusqueda()
        txtBuscaCodigo.Text = ""
        txtBuscaNombre.Text = ""

        txtBuscaColumna.Text = ""
        txtBuscaFila.Text = ""
        txtBuscaPasillo.Text = ""
        cbProveedorBusca.SelectedIndex = -1
        cbSeccionBusca.SelectedIndex = -1

    End Sub


End Class
