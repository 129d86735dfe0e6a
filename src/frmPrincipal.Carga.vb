' Loads and lays out the product maintenance form. The constructors either receive or build the
' database connection, utilities and employee permissions, and the Load handler then runs the
' setup steps in a fixed order. Fields are cleared, then suppliers, sections, subsections and
' products are loaded. Subsections are loaded from the section combo's selected value, so sections
' must be bound first. Product rows are filtered by the composite flag and the client, bound to
' both the grid and a BindingSource, and inactive rows are tinted.
Imports ConexionBD.ConexionBD
Imports Comprobaciones.Comprobar
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports PermisosEmpleado.TipoPermiso
Imports FacturacionElectronicaPV.FuncionesComunes
Imports System.Runtime.CompilerServices
Imports Utilidades.FuncionesComunesForms

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Dim _esModoLectura As Boolean = True
    Dim _bindingProductos As New BindingSource()
    ''' <summary>
    ''' Starts as "FormAcceso", and colorcarPaneles compares it against "Catalogos" and "FormAcceso"
    ''' to decide whether the help buttons are shown.
    ''' </summary>
    Dim _displayMode As String = "FormAcceso"

    Friend WithEvents panelCR As System.Windows.Forms.GroupBox
    Friend WithEvents cbSubSeccion As System.Windows.Forms.ComboBox
    Friend WithEvents txtColumna As System.Windows.Forms.TextBox
    Friend WithEvents txtFila As System.Windows.Forms.TextBox
    Friend WithEvents txtPasillo As System.Windows.Forms.TextBox
    Friend WithEvents txtSerie As System.Windows.Forms.TextBox
    Friend WithEvents cmdComponentes As System.Windows.Forms.Button
    Friend WithEvents chkElaborado As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Stores the supplied dependencies before InitializeLayout runs. _EsProductoElaborado later
    ''' changes the titles in OnFormLoad, filters CargarProductos and controls whether
    ''' cmdComponentes is shown.
    ''' </summary>
    Public Sub New(_bd As ConexionBD.ConexionBD, _ut As Utilidades.Utilidades1, _empAcceso As PermisosEmpleado.PermisosEmpleado, _vieneCaja As Boolean, Optional _EsProductoElaborado As Boolean = False)

        MyBase.New()
        _database = _bd
        _utilities = _ut
        _vieneDeCaja = _vieneCaja
        _employeePermissions = _empAcceso
        Me._esElaborado = _EsProductoElaborado

        InitializeLayout()

    End Sub

    ''' <summary>
    ''' Builds its own dependencies: a connection from AbrirConexion, permissions for employee "0",
    ''' and utilities from fixed setting names plus the startup path.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        _vieneDeCaja = False

        _employeePermissions = New PermisosEmpleado.PermisosEmpleado("0", "tgAcceso")

        _database = ConexionBD.ConexionBD.AbrirConexion()

        _utilities = New Utilidades.Utilidades1(_database.conexion, "dbServer", "dbBD", "dbUser", Application.StartupPath)

        ' Llamada necesaria para el diseñador.
        InitializeLayout()

    End Sub

    Private Sub OnFormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        ' Runs for every close, whatever the reason, so _instance is cleared both by cmdSalir and
        ' by the window's close box.
        _instance = Nothing

    End Sub

#Region "Utilidades"

    Private Sub OnSalirClick(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' A caller reading the result after this button sees Cancel with codigo 0.
        codigo = 0
        Me.Close()
    End Sub


    Private Sub OnFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.BackColor = _colorear.ObtenerColor_Barras

        _estaEnCR = estaEnCR()

        If _estaEnCR Then
            panelCR.Visible = True
            ' Shrinks the grid by the panel's height so the central reservations panel fits
            ' without changing the grid's top.
            gridProductos.Height = gridProductos.Height - panelCR.Height
        End If

        If _esElaborado Then
            lblTitulo.Text = "Materias primas"
            Label8.Text = "Producto compuesto:"
        End If

        colorcarPaneles()
        ' LimpiarCampos also resets codigo and the combo selections, so it runs before the combos
        ' and grid are filled.
        LimpiarCampos()
        CargarUltimoId()
        CargarProveedores()
        LoadSecciones()
        LoadSubSecciones(CInt(cbSeccion.SelectedValue))
        CargarProductos()
        ShowSelectedProduct()

        cbSeccionBusca.SelectedIndex = 0
        ' Places Panel3 so it overlaps the bottom 27 pixels of Panel1, and stacks Panel2 after it.
        ' For example, with Panel1 400 high and Panel3 50 high, the tops are 373 and 428.
        Panel3.Top = Panel1.Height - 27
        Panel2.Top = Panel1.Height + Panel3.Height - 22

        ' Permissions are read only after the data is loaded. _puedeModificar is looked up by this
        ' form's Name and the "Productos" section.
        _puedeModificar = _employeePermissions.ObtenerRestriccionModificar(_database, Me.Name, "Productos")
        _employeePermissions.ObtenerListaRestricciones(_database)

        Dim miconex = New FacturacionElectronicaPV.ConexionNet(_database.conexion)
        ' This only ever sets the flag to True; it is not reset to False here.
        If TieneActivadoVeriFactu() Then _veriFactuActivo = True


    End Sub

    'Función privada que devuelve un boolean que indica si el usuario tiene o no acceso al formulario dependiendo de si el usuario esta o no en la tienda 
    Private Function ComprobarPermiso(nombreControl As String) As Boolean

        ' Starts as True, so the form stays accessible when there are no permissions or no
        ' restriction list.
        Dim tienda_activa As Boolean = True 'Booleano de la función
        If _employeePermissions IsNot Nothing AndAlso _employeePermissions.ListaRestricciones IsNot Nothing Then

            Dim _permUsuario As New PermisosEmpleado.Permisos("Productos", "Productos", nombreControl) 'Variables para comprobar en la lista de restricciones
            If _employeePermissions.ListaRestricciones.Contains(_permUsuario) Then


                Dim modo As Boolean = False
                ' Modo becomes True when the connection string mentions either "Catalogos" or
                ' "Administración", and it is passed to the denial dialog.
                If _database.conexion.ConnectionString.Contains("Catalogos") Or _database.conexion.ConnectionString.Contains("Administración") Then
                    modo = True
                End If

                'Si está en la lista, se notifica que no puede tener acceso y se deshabilita la función
                Dim M As New Avisos.frmPermisoDenegado(modo)
                M.ShowDialog()
                ' The dialog is modal, so the False result is returned only after the user closes
                ' it.
                tienda_activa = False
            End If
        End If
        ComprobarPermiso = tienda_activa 'Nos devuelve si la tienda es accesible o no

    End Function

    Public Function estaEnCR() As Boolean


        ' Only the first row of the configuration table is read. No row or a null Estado both give
        ' False.
        Dim dt As DataTableReader = _database.ConsultaBD_DataTableReader("Select * from Configuración.CentralReservas")
        If dt.Read Then
            If IsDBNull(dt("Estado")) = False Then Return CBool(dt("Estado"))
        End If

        Return False
    End Function

#End Region

    Public Sub colorcarPaneles()

        frOkCancel.Top = cmdAyuda.Top
        frOkCancel.Left = 0
        frOkCancel.Width = ClientSize.Width
        ' Anchors the supplier frame 30 pixels inside Panel4's right edge and top, hidden until it
        ' is needed.
        frProveedores.Left = Panel4.Left + Panel4.Width - frProveedores.Width - 30
        frProveedores.Top = Panel4.Top + 30
        frProveedores.Visible = False

        frProveedores.BackColor = Me.Panel3.BackColor
        cmdYoutube.Location = cmdAyuda.Location

        ' Both known modes show the help buttons, and any other value leaves them as the designer
        ' set them.
        If _displayMode = "Catalogos" Then

            cmdAyuda.Visible = True
            cmdYoutube.Visible = True
        End If


        If _displayMode = "FormAcceso" Then

            cmdAyuda.Visible = True
            cmdYoutube.Visible = True
        End If


    End Sub


#Region "Montar combos"

    Private Sub CargarUltimoId()

        ' Only the first row's Grupo is used. An empty table or a null value leaves _ultimoId
        ' unchanged.
        Dim s As String = "Select * from Productos.Grupos"

        Dim dt As DataTableReader = _database.ConsultaBD_DataTableReader(s)
        If dt.Read = True Then

            If IsDBNull(dt.Item("Grupo")) = False Then
                _ultimoId = CInt(dt.Item("Grupo"))
            End If

        End If

    End Sub

    Private Sub LimpiarCampos()

        txtCodigo.Text = ""
        txtDescripcion.Text = ""
        cbProveedor.SelectedIndex = -1
        cbSeccion.SelectedIndex = -1
        cbSubSeccion.SelectedIndex = -1
        txtPrecio.Text = ""
        txtCoste.Text = ""
        txtImpuesto.Text = ""
        txtObservaciones.Text = ""
        txtStock.Text = ""
        txtStockMinimo.Text = ""
        txtPasillo.Text = ""
        txtFila.Text = ""
        txtColumna.Text = ""
        txtSerie.Text = ""
        picColorTPV.BackColor = Color.White
        picImagenTPV.Image = Nothing
        picImagenTPV.Tag = ""
        optUnidades.Checked = True
        chkActivo.Checked = True
        chkElaborado.Checked = False
        ' The components button is offered only when the form is working on composite products.
        cmdComponentes.Visible = _esElaborado
        codigo = 0

    End Sub

    Private Sub CargarProveedores()

        Dim s As String = "SELECT * FROM Proveedores.Proveedores"

        ' With idCliente 5 and tienda 3 this gives "WHERE Cuenta=5 AND IdTienda=3". With tienda
        ' 999 or higher, every store of the account is listed, and with idCliente 0 every supplier
        ' is listed.
        If _database.idCliente > 0 Then
            s = s & " WHERE Cuenta=" & _database.idCliente
            If _database.tienda < 999 Then s = s & " AND IdTienda=" & _database.tienda
        End If

        Dim dt As DataTable = _database.ConsultaBD_DataTable(s)
        cbProveedor.DataSource = dt
        cbProveedor.DisplayMember = "Nombre"
        cbProveedor.ValueMember = "Codigo"

        ' Each combo gets its own freshly queried table, so selecting in one combo does not move
        ' the others, which would happen if they shared one data source.
        Dim dtBusca As DataTable = _database.ConsultaBD_DataTable(s)
        ' Values fill columns in table order, so this relies on Codigo and Nombre being the first
        ' two columns of the query; sorted by code, "Todos" (0) comes first.
        dtBusca.Rows.Add(0, "Todos")
        dtBusca.DefaultView.Sort = "Codigo"
        cbProveedorBusca.DataSource = dtBusca
        cbProveedorBusca.DisplayMember = "Nombre"
        cbProveedorBusca.ValueMember = "Codigo"
        cbProveedorBusca.SelectedIndex = 0

        Dim dtAux As DataTable = _database.ConsultaBD_DataTable(s)
        cbProveedorAux.DataSource = dtAux
        cbProveedorAux.DisplayMember = "Nombre"
        cbProveedorAux.ValueMember = "Codigo"

    End Sub

    Private Sub CargarProductos()
        ' Concatenating the Boolean writes its text, True or False, into the query, so only
        ' products with the matching elaborado value are listed.
        Dim s As String = "Select * from Productos.Productos WHERE elaborado=" & _esElaborado

        If _database.idCliente > 0 Then s = s & " AND idCliente=" & _database.idCliente

        s &= " ORDER BY Productos.Productos.nombre ASC"

        Dim dt As DataTable = _database.ConsultaBD_DataTable(s)

        gridProductos.DataSource = dt
        ' The grid and the binding source share the same DataTable, so both see the same rows and
        ' edits.
        _bindingProductos.DataSource = dt
        'Acto seguido, lo coloreamos
        ResaltarCeldasVacias()

    End Sub


#Region "Colorear Grid"

    ''' <summary>
    ''' Runs after the grid is bound, because it styles the rows that binding has created. Rows
    ''' whose activo is 0 are tinted; each loop looks up the "activo" column by name.
    ''' </summary>
    Private Sub ResaltarCeldasVacias()
        For Each dr As DataGridViewRow In gridProductos.Rows
            If IsDBNull(dr.Cells("activo").Value) = False Then
                ' Products with activo 0 are shown in light yellow; rows with a null activo are
                ' left as they are.
                If dr.Cells("activo").Value = 0 Then
                    dr.DefaultCellStyle.BackColor = Color.LightYellow
                End If
            End If

        Next
    End Sub

#End Region

#End Region

End Class
