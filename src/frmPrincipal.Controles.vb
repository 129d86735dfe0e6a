Imports ConexionBD.conexion
Imports Comprobaciones.Comprobar
Imports Utilidades.CadenasTexto
Imports Utilidades.Matematicas
Imports Utilidades.Dispositivos
Imports Utilidades.Paneles
Imports Utilidades.PanelesyFormularios
Imports Secciones.Seccion
Imports SubSecciones.SubSeccion
Imports ConexionBD.conexiones.DatosConfProducto
Imports ConexionBD.conexiones.FilasBD
Imports ConexionBD.conexiones.Productos
Imports ConexionBD.conexiones.ConfArticulos
Imports PermisosEmpleado.PermisosUsuario
Imports Proveedores.Proveedor
Imports CambioPrecios.CambioPrecio
Imports ConexionBD.conexiones.Empleados
Imports Utilidades.Fechas.NewFecha
Imports CambioPrecios.IvaSinIva


Partial Public Class frmPrincipal

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These are WithEvents fields, so any Handles clause on them follows the field. Assigning a
    ''' new control to a field moves those handlers to the new instance, and setting it to Nothing
    ''' detaches them.
    ''' </summary>
    Friend WithEvents codbarras As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A DataGridViewTextBoxColumn only describes a grid column; it shows nothing until it is added
    ''' to a DataGridView's Columns collection, and the same instance cannot be added to a second
    ''' grid while it still belongs to the first.
    ''' </summary>
    Friend WithEvents fechacodbarras As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label

    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmdNuevoCodigo As System.Windows.Forms.Button
    ''' <summary>
    ''' When nothing is chosen in a ComboBox, SelectedIndex is -1 and SelectedItem is Nothing, so
    ''' code that reads this box or the other combo boxes must allow for an empty choice.
    ''' </summary>
    Friend WithEvents cmbCodImpCR As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoProdCR As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdQuitarImagen As System.Windows.Forms.Button
    Friend WithEvents cmdQuitarColor As System.Windows.Forms.Button
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Text of a TextBox is always a String, empty rather than Nothing when cleared, so any
    ''' numeric use of these search boxes needs explicit parsing.
    ''' </summary>
    Friend WithEvents txtBuscaColumna As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtBuscaFila As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtBuscaPasillo As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A GroupBox is a container: controls placed in it are shown, hidden, enabled and moved
    ''' together with it.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These fields name Label and ComboBox without the System.Windows.Forms prefix, so the names
    ''' resolve through the imports in scope; a type of the same name exposed by one of the imported
    ''' modules above would make them ambiguous.
    ''' </summary>
    Friend WithEvents lblProdElaborado As Label
    Friend WithEvents cmbCodTarifaImpuesto As ComboBox
    Friend WithEvents Label42 As Label
    Friend WithEvents Label44 As Label
End Class
