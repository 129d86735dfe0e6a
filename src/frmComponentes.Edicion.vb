' Lets the user attach products to a parent item as components, or remove them. A product-grid
' click asks for a quantity in a dialog and skips products already in the component grid. It then
' inserts a Componentes row keyed by _parentCode and reloads the component grid through
' LoadComponentes. A component-grid click confirms, deletes that row and reloads the same way.
Imports System.Data.OleDb
Imports Utilidades
Imports Comprobaciones
Imports System.Data.SqlClient
Imports ConexionBD
Imports Secciones

Partial Public Class frmComponentes
    Inherits System.Windows.Forms.Form

    Private Sub LoadSections()

        Dim consulta As String = "SELECT Articulos.codigo AS IdProducto, Articulos.nombre AS DescArticulo FROM Productos AS Articulos"

        ' The store filter is nested inside the client filter, so a store above 1 is ignored when
        ' idCliente is 1 or less.
        If Me._database.idCliente > 1 Then
            consulta = consulta & " WHERE Articulos.IdCliente = " & Me._database.idCliente
            If Me._database.tienda > 1 Then
                consulta = consulta & " AND Articulos.tienda = " & Me._database.tienda
            End If
        End If

        Dim tabla As DataTable = Me._database.ConsultaBD_DataTable(consulta)
        ' Rows.Add is positional, so -1 goes into IdProducto and the text into DescArticulo; the
        ' placeholder sits after all query rows.
        tabla.Rows.Add(-1, "Sin Producto")

        Me.cbSeccionBusca.DataSource = tabla
        Me.cbSeccionBusca.DisplayMember = "DescArticulo"
        Me.cbSeccionBusca.ValueMember = "IdProducto"
        ' Index 0 is the first queried product, or the placeholder when the query returned no
        ' rows.
        Me.cbSeccionBusca.SelectedIndex = 0

    End Sub


    Private Sub OnProductCellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridProductos.CellClick

        If e.RowIndex >= 0 Then
            Dim frmCantidad As New frmCantidadComponente(Me._database, Me._utilities)
            frmCantidad.ShowDialog()

            ' Nothing is written unless the quantity dialog ends with OK.
            If frmCantidad.DialogResult = Windows.Forms.DialogResult.OK Then

                Dim ElegidoRow As Long = e.RowIndex
                Dim ElegidoCod As Long = Me.gridProductos.Rows(ElegidoRow).Cells("IdArticulo").Value

                ' The duplicate check only sees what LoadComponentes last put in the grid.
                Dim RepetidoBoolean As Boolean = Me.ComponentExists(ElegidoRow, ElegidoCod)

                If RepetidoBoolean = False Then
                    ' Fecha is written as a short date string in the current culture's format.
                    Dim campos As String = "IdArticulo='" & Me._parentCode & "', CodComponente = " & ElegidoCod & ", Fecha='" & DateTime.Now.ToShortDateString() & "', CantidadComponente = " & frmCantidad.CantidadComponente & ""

                    Me._database.Insert_BD_Local("Componentes", campos, "")

                    Me.LoadComponentes()

                End If

            End If

        End If

    End Sub

    Private Function ComponentExists(cont As Integer, CodComponente As Long) As Boolean

        Dim Repeat As Boolean = False
        Dim i As Integer = 0

        ' Linear scan that stops at the first match; an empty grid yields False.
        While Repeat = False And i < Me.gridComponentes.Rows.Count

            If CodComponente = Me.gridComponentes.Rows(i).Cells("CodComponente").Value Then
                Repeat = True
            End If
            i += 1

        End While

        Return Repeat

    End Function

    Private Sub OnComponentCellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridComponentes.CellClick
        If e.RowIndex >= 0 Then

            Dim ElegidoRow As Long = e.RowIndex
            Dim ElegidoCod As Long = Me.gridComponentes.Rows(ElegidoRow).Cells("CodComponente").Value
            Dim ElegidoDesc As String = Me.gridComponentes.Rows(ElegidoRow).Cells("DescComponente").Value

            Dim respuesta As MsgBoxResult = MsgBox("Se va a Eliminar el producto " & ElegidoDesc & " su Componente. ¿Estás Seguro?", MsgBoxStyle.YesNo, "Eliminar Componente")

            If respuesta = MsgBoxResult.Yes Then
                ' Matching on parent and component code removes every row with that pair.
                Dim EliminarCmp As String = "IdArticulo = '" & Me._parentCode & "' AND CodComponente = " & ElegidoCod
                Me._database.Delete_BD_Local("Componentes", EliminarCmp)

                Me.LoadComponentes()

            End If
        End If

    End Sub

    Private Sub OnCloseClick(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

End Class

Partial Public Class frmComponentes

    Private Sub OnProveedorBuscaChanged(sender As Object, e As EventArgs) Handles cbProveedorBusca.SelectedIndexChanged
        ' No selection (-1) and the blank entry (0) show every product.
        Filtrar_DataGridViewXProveedor(If(IsNumeric(cbProveedorBusca.SelectedValue), CLng(cbProveedorBusca.SelectedValue), -1), gridProductos)
    End Sub

End Class
