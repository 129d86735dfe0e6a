' Declares the state and the designer-held controls of a Windows Forms window built around the
' product grid gridProductos. Text boxes and combo boxes cover one item's code, description, cost,
' price, tax, supplier and section, with further inputs for searching and a separate delete panel.
' Private fields hold a database connection object, helper objects and Boolean mode flags that the
' class's methods read and set. The Shared _instance field keeps one frmPrincipal reference common
' to every instance.
Imports System.Data.SqlClient
Imports Utilidades
Imports Comprobaciones
Imports PermisosEmpleado
Imports System.Drawing.Imaging
Imports FacturacionElectronicaPV.FacturacionElectronica
Imports Avisos
Imports Secciones
Imports ConexionBD.ConexionBD

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' _database starts as Nothing, so any member that uses it must run after it is assigned or it
    ''' throws a NullReferenceException.
    ''' </summary>
    Dim _database As ConexionBD.ConexionBD
    ''' <summary>
    ''' As an Integer field, _ultimoId starts at 0 until assigned, so an unset value reads the same
    ''' as a stored id of 0.
    ''' </summary>
    Dim _ultimoId As Integer
    ''' <summary>
    ''' codigo is the only Public field, so code outside the class can read or write it directly.
    ''' Being a Long, it holds values beyond Integer range, for example 3000000000.
    ''' </summary>
    Public codigo As Long
    ''' <summary>
    ''' Each Boolean flag declared here starts False, so every mode it gates stays off until some
    ''' member sets it True.
    ''' </summary>
    Dim _estaEnCR As Boolean
    Dim _puedeModificar As Boolean
    Dim _veriFactuActivo As Boolean
    ''' <summary>
    ''' Both helper objects start as Nothing and must be created before any call goes through them.
    ''' </summary>
    Dim _resizer As Redimensionar.Redimensionar
    Dim _colorear As Redimensionar.Colorear
    Dim _vieneDeCaja As Boolean
    Dim _utilities As Utilidades1
    Dim _employeePermissions As PermisosEmpleado.PermisosEmpleado

    Dim _esSoloLectura As Boolean
    Dim _esElaborado As Boolean
    ''' <summary>
    ''' Because it is Shared, _instance is a single slot for the whole class rather than one per
    ''' window, so assigning it from any instance replaces the value all instances see.
    ''' </summary>
    Private Shared _instance As frmPrincipal

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class attach to these controls with Handles clauses, and
    ''' assigning a different control to one of these fields moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtObservaciones As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents txtCoste As System.Windows.Forms.TextBox
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents cmdAyuda As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents gridProductos As System.Windows.Forms.DataGridView
    Friend WithEvents txtImpuesto As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbProveedor As System.Windows.Forms.ComboBox
    Friend WithEvents txtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents txtBuscaCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtBuscaNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmdEliminar As System.Windows.Forms.Button
    Friend WithEvents cmdNuevo As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents frEliminar As System.Windows.Forms.Panel
    Friend WithEvents cmdEliminarProducto As System.Windows.Forms.Button
    Friend WithEvents cmdCancelarEliminar As System.Windows.Forms.Button
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblDescripcion As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cbProveedorBusca As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cbSeccion As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtCodCabys As TextBox
    ''' <summary>
    ''' All twenty grid columns from here down are DataGridViewTextBoxColumn, so every cell is shown
    ''' and edited as text.
    ''' </summary>
    Friend WithEvents codigo_cli As DataGridViewTextBoxColumn
    Friend WithEvents Pasillo As DataGridViewTextBoxColumn
    Friend WithEvents Fila As DataGridViewTextBoxColumn
    Friend WithEvents Columna As DataGridViewTextBoxColumn
    Friend WithEvents stockminimo As DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As DataGridViewTextBoxColumn
    Friend WithEvents stock As DataGridViewTextBoxColumn
    Friend WithEvents coste As DataGridViewTextBoxColumn
    Friend WithEvents precio As DataGridViewTextBoxColumn
    Friend WithEvents codigo_interno As DataGridViewTextBoxColumn
    Friend WithEvents proveedor As DataGridViewTextBoxColumn
    Friend WithEvents seccion As DataGridViewTextBoxColumn
    Friend WithEvents subseccion As DataGridViewTextBoxColumn
    Friend WithEvents impuesto As DataGridViewTextBoxColumn
    Friend WithEvents observaciones As DataGridViewTextBoxColumn
    Friend WithEvents colorColumna As DataGridViewTextBoxColumn
    Friend WithEvents imagen As DataGridViewTextBoxColumn
    Friend WithEvents Activo As DataGridViewTextBoxColumn
    Friend WithEvents modoVenta As DataGridViewTextBoxColumn
    Friend WithEvents Producto_Elaborado As DataGridViewTextBoxColumn

End Class
