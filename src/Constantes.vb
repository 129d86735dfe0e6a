''' <summary>
''' The program's own constants: display formats, folders, tax codes, and the queries and column
''' names of the components screen (written against the schema in schema.sql).
''' </summary>
Module Constantes

    ''' <summary>What an empty price or stock shows.</summary>
    Public Const FORMATO As String = "0.00"
    ''' <summary>The folder of the till images, under the start folder.</summary>
    Public Const CARPETA As String = "/imagenes/articulos/"
    ''' <summary>The general tax rate code, the CR panel's default.</summary>
    Public Const TT_GENERAL As String = "08"

    ' Components screen: the products that can be components and their columns, as the designer's
    ' DataPropertyNames read them; the derived table p gives bar_idCliente and bar_Descripcion.
    ' alerta_producto is -1 (True in Visual Basic) or 0.
    Private Const GRAPH_Columnas As String = "SELECT p.codigo AS IdArticulo, p.codigoBarra AS codigo_cli, p.nserie AS SerieProd, p.pasillo, p.fila, p.columna, p.unidades AS stock, p.stockMinimo AS stockminimo, p.nombre AS descrip_producto, p.precioCompra AS coste, p.precioSinIva AS precio, p.codigoBarra AS codigo_barras, p.idProveedor AS proveedor, p.idFamilia AS seccion, p.idSubSeccion AS subseccion, p.impuesto, p.observaciones, p.color, p.imagen, p.activo AS Activo, p.masa AS modoVenta, p.bar_Descripcion, "
    Private Const GRAPH_Desde As String = " FROM (SELECT *, idCliente AS bar_idCliente, nombre AS bar_Descripcion FROM Productos.Productos) p"
    ' Products whose price is missing are marked; a composite product is no component.
    Public Const GRAPH_Script_ConsultaProductos_DataTable As String = GRAPH_Columnas & "IF(p.precioSinIva IS NULL OR p.precioSinIva = 0, -1, 0) AS alerta_producto" & GRAPH_Desde & " WHERE p.elaborado = 0"
    ' One product by its code (appended between the two), marked as found.
    Public Const GRAPH_Script_ConsultaProductos_DataTableXcodigo1 As String = GRAPH_Columnas & "-1 AS alerta_producto" & GRAPH_Desde & " WHERE p.codigoBarra = '"
    Public Const GRAPH_Script_ConsultaProductos_DataTableXcodigo2 As String = "'"
    ' The components of a composite product (the parent's code is appended).
    Public Const GRAPH_Script_ConsultaComponentes_DataTable As String = "SELECT pc.IdArticulo AS codigoPadre, pc.CodComponente AS codigoHijo, pc.CodComponente, p.codigoBarra AS codigo_cli, p.codigoBarra AS codigo_interno, p.nombre AS descrip_producto, p.nombre AS DescComponente, p.bar_Descripcion, pc.CantidadComponente AS Cantidad, p.precioCompra AS coste, p.precioSinIva AS precio" &
        " FROM Productos.Componentes pc JOIN (SELECT *, nombre AS bar_Descripcion FROM Productos.Productos) p ON p.codigo = pc.CodComponente WHERE pc.IdArticulo = "
    ' The suppliers of the search combo: code first, name second.
    Public Const GRAPH_script_ConsultaProveedores_Dt_sincurrency As String = "SELECT p.Codigo, p.Nombre FROM (SELECT *, Cuenta AS bar_idCliente FROM Proveedores.Proveedores) p WHERE p.Codigo > 0"
    ' Filter expressions of the product list.
    Public Const GRAPH_CLM_client_CodProv As String = "proveedor = "
    Public Const GRAPH_CLM_client_CodSeccion As String = "seccion = "

    Public Const CLM_bar_Descripcion As String = "bar_Descripcion"
    Public Const CLM_bar_Cod As String = "codigo_cli"
    Public Const CLM_client_Cod As String = "codigo_interno"
    Public Const CLM_client_Precio As String = "precio_componente"
    Public Const CLM_bar_Coste As String = "coste_componente"
    Public Const CLM_bar_alerta_producto2 As String = "alerta_producto"
    Public Const CLM_client_Nombre As String = "Nombre"
    Public Const CLM_client_Codigo As String = "Codigo"
    Public Const CLM_Pasillo As String = "pasillo"
    Public Const CLM_Fila As String = "fila"
    Public Const CLM_Columna As String = "columna"

End Module
