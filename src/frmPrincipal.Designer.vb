Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents cbSeccionBusca As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtStockMinimo As System.Windows.Forms.TextBox
    Friend WithEvents txtStock As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents frOkCancel As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdGuardar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents frProveedores As System.Windows.Forms.Panel
    Friend WithEvents cmdAddProveedor As System.Windows.Forms.Button
    Friend WithEvents cmdSalirProveedor As System.Windows.Forms.Button
    Friend WithEvents gridProveedores As System.Windows.Forms.DataGridView
    Friend WithEvents txtCosteAux As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents cbProveedorAux As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmdOtrosProveedores As System.Windows.Forms.Button
    Friend WithEvents codProveedorAux As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NomProveedorAux As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CosteAux As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cmdCambioPrecios As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents picImagenTPV As System.Windows.Forms.PictureBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents picColorTPV As System.Windows.Forms.Button
    Friend WithEvents cmdYoutube As System.Windows.Forms.Button
    Friend WithEvents chkActivo As System.Windows.Forms.CheckBox
    Friend WithEvents cmdCopiarProducto As System.Windows.Forms.Button
    Friend WithEvents lblDescClonar As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents optPeso As System.Windows.Forms.RadioButton
    Friend WithEvents optUnidades As System.Windows.Forms.RadioButton
    Friend WithEvents Label23 As Label
    Friend WithEvents fr_NuevoCodigo As Panel
    Friend WithEvents fr_NuevoCodigo_2 As Panel
    Friend WithEvents Label30 As Label
    Friend WithEvents lblProducto As Label
    Friend WithEvents cmdCancelarCod As Button
    Friend WithEvents grid_Codigos As DataGridView

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: the following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.lblDescClonar = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCoste = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPrecio = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtImpuesto = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbProveedor = New System.Windows.Forms.ComboBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cbSeccion = New System.Windows.Forms.ComboBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cbSubSeccion = New System.Windows.Forms.ComboBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtStock = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtStockMinimo = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtPasillo = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtFila = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtColumna = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtSerie = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.chkActivo = New System.Windows.Forms.CheckBox()
        Me.chkElaborado = New System.Windows.Forms.CheckBox()
        Me.lblProdElaborado = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.optUnidades = New System.Windows.Forms.RadioButton()
        Me.optPeso = New System.Windows.Forms.RadioButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.picColorTPV = New System.Windows.Forms.Button()
        Me.cmdQuitarColor = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.picImagenTPV = New System.Windows.Forms.PictureBox()
        Me.cmdQuitarImagen = New System.Windows.Forms.Button()
        Me.cmdOtrosProveedores = New System.Windows.Forms.Button()
        Me.cmdNuevoCodigo = New System.Windows.Forms.Button()
        Me.cmdCopiarProducto = New System.Windows.Forms.Button()
        Me.cmdCambioPrecios = New System.Windows.Forms.Button()
        Me.cmdComponentes = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtBuscaCodigo = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtBuscaNombre = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cbSeccionBusca = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbProveedorBusca = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtBuscaPasillo = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtBuscaFila = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtBuscaColumna = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.gridProductos = New System.Windows.Forms.DataGridView()
        Me.panelCR = New System.Windows.Forms.GroupBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cmbTipoProdCR = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cmbCodImpCR = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.cmbCodTarifaImpuesto = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtCodCabys = New System.Windows.Forms.TextBox()
        Me.frEliminar = New System.Windows.Forms.Panel()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblDescripcion = New System.Windows.Forms.Label()
        Me.cmdEliminarProducto = New System.Windows.Forms.Button()
        Me.cmdCancelarEliminar = New System.Windows.Forms.Button()
        Me.frProveedores = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cbProveedorAux = New System.Windows.Forms.ComboBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtCosteAux = New System.Windows.Forms.TextBox()
        Me.cmdAddProveedor = New System.Windows.Forms.Button()
        Me.gridProveedores = New System.Windows.Forms.DataGridView()
        Me.cmdSalirProveedor = New System.Windows.Forms.Button()
        Me.fr_NuevoCodigo = New System.Windows.Forms.Panel()
        Me.fr_NuevoCodigo_2 = New System.Windows.Forms.Panel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lblProducto = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtNuevoCodigo = New System.Windows.Forms.TextBox()
        Me.grid_Codigos = New System.Windows.Forms.DataGridView()
        Me.cmdCancelarCod = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.cmdEliminar = New System.Windows.Forms.Button()
        Me.cmdAyuda = New System.Windows.Forms.Button()
        Me.cmdYoutube = New System.Windows.Forms.Button()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.frOkCancel = New System.Windows.Forms.Panel()
        Me.cmdGuardar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.tmrResaltoBoton = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.panelCR.SuspendLayout()
        Me.frEliminar.SuspendLayout()
        Me.frProveedores.SuspendLayout()
        Me.fr_NuevoCodigo.SuspendLayout()
        Me.fr_NuevoCodigo_2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.frOkCancel.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picImagenTPV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridProductos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridProveedores, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grid_Codigos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblTitulo)
        Me.Panel1.Controls.Add(Me.lblDescClonar)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1024, 60)
        Me.Panel1.TabIndex = 0
        '
        'lblTitulo
        '
        Me.lblTitulo.Font = New System.Drawing.Font("Century Gothic", 18.0!)
        Me.lblTitulo.ForeColor = System.Drawing.Color.White
        Me.lblTitulo.Location = New System.Drawing.Point(10, 8)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(500, 44)
        Me.lblTitulo.TabIndex = 0
        Me.lblTitulo.Text = "Productos"
        '
        'lblDescClonar
        '
        Me.lblDescClonar.ForeColor = System.Drawing.Color.Yellow
        Me.lblDescClonar.Location = New System.Drawing.Point(520, 18)
        Me.lblDescClonar.Name = "lblDescClonar"
        Me.lblDescClonar.Size = New System.Drawing.Size(490, 26)
        Me.lblDescClonar.TabIndex = 1
        Me.lblDescClonar.Text = "DUPLICANDO"
        Me.lblDescClonar.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.frProveedores)
        Me.Panel3.Controls.Add(Me.fr_NuevoCodigo)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.txtCodigo)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.txtDescripcion)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.txtCoste)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.txtPrecio)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.txtImpuesto)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.cbProveedor)
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.cbSeccion)
        Me.Panel3.Controls.Add(Me.PictureBox3)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.cbSubSeccion)
        Me.Panel3.Controls.Add(Me.PictureBox5)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.txtStock)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.txtStockMinimo)
        Me.Panel3.Controls.Add(Me.Label34)
        Me.Panel3.Controls.Add(Me.txtPasillo)
        Me.Panel3.Controls.Add(Me.Label35)
        Me.Panel3.Controls.Add(Me.txtFila)
        Me.Panel3.Controls.Add(Me.Label36)
        Me.Panel3.Controls.Add(Me.txtColumna)
        Me.Panel3.Controls.Add(Me.Label37)
        Me.Panel3.Controls.Add(Me.txtSerie)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.txtObservaciones)
        Me.Panel3.Controls.Add(Me.chkActivo)
        Me.Panel3.Controls.Add(Me.chkElaborado)
        Me.Panel3.Controls.Add(Me.lblProdElaborado)
        Me.Panel3.Controls.Add(Me.Panel7)
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Controls.Add(Me.cmdOtrosProveedores)
        Me.Panel3.Controls.Add(Me.cmdNuevoCodigo)
        Me.Panel3.Controls.Add(Me.cmdCopiarProducto)
        Me.Panel3.Controls.Add(Me.cmdCambioPrecios)
        Me.Panel3.Controls.Add(Me.cmdComponentes)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.frEliminar)
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.Location = New System.Drawing.Point(0, 33)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1024, 600)
        Me.Panel3.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Código de barras"
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(135, 38)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(200, 22)
        Me.txtCodigo.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Nombre"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(135, 66)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(330, 22)
        Me.txtDescripcion.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 20)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Coste"
        '
        'txtCoste
        '
        Me.txtCoste.Location = New System.Drawing.Point(135, 94)
        Me.txtCoste.Name = "txtCoste"
        Me.txtCoste.Size = New System.Drawing.Size(90, 22)
        Me.txtCoste.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(235, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 20)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Precio"
        '
        'txtPrecio
        '
        Me.txtPrecio.Location = New System.Drawing.Point(295, 94)
        Me.txtPrecio.Name = "txtPrecio"
        Me.txtPrecio.Size = New System.Drawing.Size(80, 22)
        Me.txtPrecio.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 124)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 20)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Impuesto %"
        '
        'txtImpuesto
        '
        Me.txtImpuesto.Location = New System.Drawing.Point(135, 122)
        Me.txtImpuesto.Name = "txtImpuesto"
        Me.txtImpuesto.Size = New System.Drawing.Size(90, 22)
        Me.txtImpuesto.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 20)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Proveedor"
        '
        'cbProveedor
        '
        Me.cbProveedor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProveedor.Location = New System.Drawing.Point(135, 150)
        Me.cbProveedor.Name = "cbProveedor"
        Me.cbProveedor.Size = New System.Drawing.Size(300, 24)
        Me.cbProveedor.TabIndex = 11
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Location = New System.Drawing.Point(440, 150)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox2.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(10, 182)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 20)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Sección"
        '
        'cbSeccion
        '
        Me.cbSeccion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSeccion.Location = New System.Drawing.Point(135, 180)
        Me.cbSeccion.Name = "cbSeccion"
        Me.cbSeccion.Size = New System.Drawing.Size(300, 24)
        Me.cbSeccion.TabIndex = 14
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Location = New System.Drawing.Point(440, 180)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox3.TabIndex = 15
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(10, 212)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 20)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "Subsección"
        '
        'cbSubSeccion
        '
        Me.cbSubSeccion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSubSeccion.Location = New System.Drawing.Point(135, 210)
        Me.cbSubSeccion.Name = "cbSubSeccion"
        Me.cbSubSeccion.Size = New System.Drawing.Size(300, 24)
        Me.cbSubSeccion.TabIndex = 17
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox5.Location = New System.Drawing.Point(440, 210)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox5.TabIndex = 18
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(10, 242)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 20)
        Me.Label17.TabIndex = 19
        Me.Label17.Text = "Stock"
        '
        'txtStock
        '
        Me.txtStock.Location = New System.Drawing.Point(135, 240)
        Me.txtStock.Name = "txtStock"
        Me.txtStock.Size = New System.Drawing.Size(90, 22)
        Me.txtStock.TabIndex = 20
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(235, 242)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(90, 20)
        Me.Label18.TabIndex = 21
        Me.Label18.Text = "Stock mínimo"
        '
        'txtStockMinimo
        '
        Me.txtStockMinimo.Location = New System.Drawing.Point(330, 240)
        Me.txtStockMinimo.Name = "txtStockMinimo"
        Me.txtStockMinimo.Size = New System.Drawing.Size(80, 22)
        Me.txtStockMinimo.TabIndex = 22
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(10, 272)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(120, 20)
        Me.Label34.TabIndex = 23
        Me.Label34.Text = "Pasillo"
        '
        'txtPasillo
        '
        Me.txtPasillo.Location = New System.Drawing.Point(135, 270)
        Me.txtPasillo.Name = "txtPasillo"
        Me.txtPasillo.Size = New System.Drawing.Size(60, 22)
        Me.txtPasillo.TabIndex = 24
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(205, 272)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(40, 20)
        Me.Label35.TabIndex = 25
        Me.Label35.Text = "Fila"
        '
        'txtFila
        '
        Me.txtFila.Location = New System.Drawing.Point(245, 270)
        Me.txtFila.Name = "txtFila"
        Me.txtFila.Size = New System.Drawing.Size(60, 22)
        Me.txtFila.TabIndex = 26
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(315, 272)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(60, 20)
        Me.Label36.TabIndex = 27
        Me.Label36.Text = "Columna"
        '
        'txtColumna
        '
        Me.txtColumna.Location = New System.Drawing.Point(375, 270)
        Me.txtColumna.Name = "txtColumna"
        Me.txtColumna.Size = New System.Drawing.Size(60, 22)
        Me.txtColumna.TabIndex = 28
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(10, 302)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(120, 20)
        Me.Label37.TabIndex = 29
        Me.Label37.Text = "Nº de serie"
        '
        'txtSerie
        '
        Me.txtSerie.Location = New System.Drawing.Point(135, 300)
        Me.txtSerie.Name = "txtSerie"
        Me.txtSerie.Size = New System.Drawing.Size(200, 22)
        Me.txtSerie.TabIndex = 30
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(10, 332)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 20)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "Observaciones"
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Location = New System.Drawing.Point(135, 330)
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(330, 50)
        Me.txtObservaciones.TabIndex = 32
        '
        'chkActivo
        '
        Me.chkActivo.Location = New System.Drawing.Point(135, 388)
        Me.chkActivo.Name = "chkActivo"
        Me.chkActivo.Size = New System.Drawing.Size(90, 24)
        Me.chkActivo.TabIndex = 33
        Me.chkActivo.Text = "Activo"
        '
        'chkElaborado
        '
        Me.chkElaborado.Location = New System.Drawing.Point(235, 388)
        Me.chkElaborado.Name = "chkElaborado"
        Me.chkElaborado.Size = New System.Drawing.Size(110, 24)
        Me.chkElaborado.TabIndex = 34
        Me.chkElaborado.Text = "Compuesto"
        '
        'lblProdElaborado
        '
        Me.lblProdElaborado.ForeColor = System.Drawing.Color.DarkRed
        Me.lblProdElaborado.Location = New System.Drawing.Point(350, 390)
        Me.lblProdElaborado.Name = "lblProdElaborado"
        Me.lblProdElaborado.Size = New System.Drawing.Size(130, 20)
        Me.lblProdElaborado.TabIndex = 35
        Me.lblProdElaborado.Text = "COMPUESTO"
        Me.lblProdElaborado.Visible = False
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.optUnidades)
        Me.Panel7.Controls.Add(Me.optPeso)
        Me.Panel7.Location = New System.Drawing.Point(135, 416)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(250, 28)
        Me.Panel7.TabIndex = 36
        '
        'optUnidades
        '
        Me.optUnidades.Location = New System.Drawing.Point(0, 2)
        Me.optUnidades.Name = "optUnidades"
        Me.optUnidades.Size = New System.Drawing.Size(100, 24)
        Me.optUnidades.TabIndex = 0
        Me.optUnidades.Text = "Unidades"
        '
        'optPeso
        '
        Me.optPeso.Location = New System.Drawing.Point(110, 2)
        Me.optPeso.Name = "optPeso"
        Me.optPeso.Size = New System.Drawing.Size(100, 24)
        Me.optPeso.TabIndex = 1
        Me.optPeso.Text = "Peso"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label27)
        Me.Panel6.Controls.Add(Me.picColorTPV)
        Me.Panel6.Controls.Add(Me.cmdQuitarColor)
        Me.Panel6.Controls.Add(Me.Label28)
        Me.Panel6.Controls.Add(Me.picImagenTPV)
        Me.Panel6.Controls.Add(Me.cmdQuitarImagen)
        Me.Panel6.Location = New System.Drawing.Point(10, 450)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(470, 70)
        Me.Panel6.TabIndex = 37
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(0, 5)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(70, 20)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Color TPV"
        '
        'picColorTPV
        '
        Me.picColorTPV.Location = New System.Drawing.Point(70, 0)
        Me.picColorTPV.Name = "picColorTPV"
        Me.picColorTPV.Size = New System.Drawing.Size(60, 40)
        Me.picColorTPV.TabIndex = 1
        Me.picColorTPV.UseVisualStyleBackColor = True
        '
        'cmdQuitarColor
        '
        Me.cmdQuitarColor.Location = New System.Drawing.Point(135, 8)
        Me.cmdQuitarColor.Name = "cmdQuitarColor"
        Me.cmdQuitarColor.Size = New System.Drawing.Size(90, 26)
        Me.cmdQuitarColor.TabIndex = 2
        Me.cmdQuitarColor.Text = "Quitar color"
        Me.cmdQuitarColor.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(235, 5)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(75, 20)
        Me.Label28.TabIndex = 3
        Me.Label28.Text = "Imagen TPV"
        '
        'picImagenTPV
        '
        Me.picImagenTPV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImagenTPV.Location = New System.Drawing.Point(310, 0)
        Me.picImagenTPV.Name = "picImagenTPV"
        Me.picImagenTPV.Size = New System.Drawing.Size(60, 60)
        Me.picImagenTPV.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picImagenTPV.TabIndex = 4
        '
        'cmdQuitarImagen
        '
        Me.cmdQuitarImagen.Location = New System.Drawing.Point(375, 8)
        Me.cmdQuitarImagen.Name = "cmdQuitarImagen"
        Me.cmdQuitarImagen.Size = New System.Drawing.Size(90, 26)
        Me.cmdQuitarImagen.TabIndex = 5
        Me.cmdQuitarImagen.Text = "Quitar imagen"
        Me.cmdQuitarImagen.UseVisualStyleBackColor = True
        '
        'cmdOtrosProveedores
        '
        Me.cmdOtrosProveedores.Location = New System.Drawing.Point(10, 530)
        Me.cmdOtrosProveedores.Name = "cmdOtrosProveedores"
        Me.cmdOtrosProveedores.Size = New System.Drawing.Size(110, 32)
        Me.cmdOtrosProveedores.TabIndex = 38
        Me.cmdOtrosProveedores.Text = "Otros proveedores"
        Me.cmdOtrosProveedores.UseVisualStyleBackColor = True
        '
        'cmdNuevoCodigo
        '
        Me.cmdNuevoCodigo.Location = New System.Drawing.Point(125, 530)
        Me.cmdNuevoCodigo.Name = "cmdNuevoCodigo"
        Me.cmdNuevoCodigo.Size = New System.Drawing.Size(110, 32)
        Me.cmdNuevoCodigo.TabIndex = 39
        Me.cmdNuevoCodigo.Text = "Códigos de barras"
        Me.cmdNuevoCodigo.UseVisualStyleBackColor = True
        '
        'cmdCopiarProducto
        '
        Me.cmdCopiarProducto.Location = New System.Drawing.Point(240, 530)
        Me.cmdCopiarProducto.Name = "cmdCopiarProducto"
        Me.cmdCopiarProducto.Size = New System.Drawing.Size(80, 32)
        Me.cmdCopiarProducto.TabIndex = 40
        Me.cmdCopiarProducto.Text = "Copiar"
        Me.cmdCopiarProducto.UseVisualStyleBackColor = True
        '
        'cmdCambioPrecios
        '
        Me.cmdCambioPrecios.Location = New System.Drawing.Point(325, 530)
        Me.cmdCambioPrecios.Name = "cmdCambioPrecios"
        Me.cmdCambioPrecios.Size = New System.Drawing.Size(110, 32)
        Me.cmdCambioPrecios.TabIndex = 41
        Me.cmdCambioPrecios.Text = "Cambio de precios"
        Me.cmdCambioPrecios.UseVisualStyleBackColor = True
        '
        'cmdComponentes
        '
        Me.cmdComponentes.Location = New System.Drawing.Point(10, 566)
        Me.cmdComponentes.Name = "cmdComponentes"
        Me.cmdComponentes.Size = New System.Drawing.Size(110, 30)
        Me.cmdComponentes.TabIndex = 42
        Me.cmdComponentes.Text = "Componentes"
        Me.cmdComponentes.UseVisualStyleBackColor = True
        Me.cmdComponentes.Visible = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.gridProductos)
        Me.Panel4.Controls.Add(Me.panelCR)
        Me.Panel4.Location = New System.Drawing.Point(490, 30)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(525, 560)
        Me.Panel4.TabIndex = 43
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.txtBuscaCodigo)
        Me.Panel5.Controls.Add(Me.Label12)
        Me.Panel5.Controls.Add(Me.txtBuscaNombre)
        Me.Panel5.Controls.Add(Me.Label16)
        Me.Panel5.Controls.Add(Me.cbSeccionBusca)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Controls.Add(Me.cbProveedorBusca)
        Me.Panel5.Controls.Add(Me.Label41)
        Me.Panel5.Controls.Add(Me.txtBuscaPasillo)
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Controls.Add(Me.txtBuscaFila)
        Me.Panel5.Controls.Add(Me.Label39)
        Me.Panel5.Controls.Add(Me.txtBuscaColumna)
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(525, 90)
        Me.Panel5.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(5, 5)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 20)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Ref."
        '
        'txtBuscaCodigo
        '
        Me.txtBuscaCodigo.Location = New System.Drawing.Point(45, 3)
        Me.txtBuscaCodigo.Name = "txtBuscaCodigo"
        Me.txtBuscaCodigo.Size = New System.Drawing.Size(120, 22)
        Me.txtBuscaCodigo.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(175, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 20)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Nombre"
        '
        'txtBuscaNombre
        '
        Me.txtBuscaNombre.Location = New System.Drawing.Point(230, 3)
        Me.txtBuscaNombre.Name = "txtBuscaNombre"
        Me.txtBuscaNombre.Size = New System.Drawing.Size(170, 22)
        Me.txtBuscaNombre.TabIndex = 3
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(5, 33)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(55, 20)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Sección"
        '
        'cbSeccionBusca
        '
        Me.cbSeccionBusca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSeccionBusca.Location = New System.Drawing.Point(60, 30)
        Me.cbSeccionBusca.Name = "cbSeccionBusca"
        Me.cbSeccionBusca.Size = New System.Drawing.Size(150, 24)
        Me.cbSeccionBusca.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(220, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 20)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Proveedor"
        '
        'cbProveedorBusca
        '
        Me.cbProveedorBusca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProveedorBusca.Location = New System.Drawing.Point(290, 30)
        Me.cbProveedorBusca.Name = "cbProveedorBusca"
        Me.cbProveedorBusca.Size = New System.Drawing.Size(150, 24)
        Me.cbProveedorBusca.TabIndex = 7
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(5, 62)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(50, 20)
        Me.Label41.TabIndex = 8
        Me.Label41.Text = "Pasillo"
        '
        'txtBuscaPasillo
        '
        Me.txtBuscaPasillo.Location = New System.Drawing.Point(55, 60)
        Me.txtBuscaPasillo.Name = "txtBuscaPasillo"
        Me.txtBuscaPasillo.Size = New System.Drawing.Size(50, 22)
        Me.txtBuscaPasillo.TabIndex = 9
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(115, 62)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(35, 20)
        Me.Label40.TabIndex = 10
        Me.Label40.Text = "Fila"
        '
        'txtBuscaFila
        '
        Me.txtBuscaFila.Location = New System.Drawing.Point(150, 60)
        Me.txtBuscaFila.Name = "txtBuscaFila"
        Me.txtBuscaFila.Size = New System.Drawing.Size(50, 22)
        Me.txtBuscaFila.TabIndex = 11
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(210, 62)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(60, 20)
        Me.Label39.TabIndex = 12
        Me.Label39.Text = "Columna"
        '
        'txtBuscaColumna
        '
        Me.txtBuscaColumna.Location = New System.Drawing.Point(270, 60)
        Me.txtBuscaColumna.Name = "txtBuscaColumna"
        Me.txtBuscaColumna.Size = New System.Drawing.Size(50, 22)
        Me.txtBuscaColumna.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(5, 92)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(300, 20)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Productos:"
        '
        'gridProductos
        '
        Me.gridProductos.AllowUserToAddRows = False
        Me.gridProductos.AllowUserToDeleteRows = False
        Me.gridProductos.BackgroundColor = System.Drawing.Color.White
        Me.gridProductos.Location = New System.Drawing.Point(10, 115)
        Me.gridProductos.Name = "gridProductos"
        Me.gridProductos.ReadOnly = True
        Me.gridProductos.RowHeadersVisible = False
        Me.gridProductos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridProductos.Size = New System.Drawing.Size(505, 440)
        Me.gridProductos.TabIndex = 2
        '
        'panelCR
        '
        Me.panelCR.Controls.Add(Me.Label31)
        Me.panelCR.Controls.Add(Me.cmbTipoProdCR)
        Me.panelCR.Controls.Add(Me.Label32)
        Me.panelCR.Controls.Add(Me.cmbCodImpCR)
        Me.panelCR.Controls.Add(Me.Label42)
        Me.panelCR.Controls.Add(Me.cmbCodTarifaImpuesto)
        Me.panelCR.Controls.Add(Me.Label44)
        Me.panelCR.Controls.Add(Me.txtCodCabys)
        Me.panelCR.Location = New System.Drawing.Point(10, 460)
        Me.panelCR.Name = "panelCR"
        Me.panelCR.Size = New System.Drawing.Size(505, 95)
        Me.panelCR.TabIndex = 3
        Me.panelCR.Text = "Central de reservas"
        Me.panelCR.Visible = False
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(5, 20)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(90, 20)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "Tipo producto"
        '
        'cmbTipoProdCR
        '
        Me.cmbTipoProdCR.Location = New System.Drawing.Point(100, 17)
        Me.cmbTipoProdCR.Name = "cmbTipoProdCR"
        Me.cmbTipoProdCR.Size = New System.Drawing.Size(150, 24)
        Me.cmbTipoProdCR.TabIndex = 1
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(260, 20)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(90, 20)
        Me.Label32.TabIndex = 2
        Me.Label32.Text = "Cód. impuesto"
        '
        'cmbCodImpCR
        '
        Me.cmbCodImpCR.Location = New System.Drawing.Point(350, 17)
        Me.cmbCodImpCR.Name = "cmbCodImpCR"
        Me.cmbCodImpCR.Size = New System.Drawing.Size(140, 24)
        Me.cmbCodImpCR.TabIndex = 3
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(5, 55)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(90, 20)
        Me.Label42.TabIndex = 4
        Me.Label42.Text = "Tarifa"
        '
        'cmbCodTarifaImpuesto
        '
        Me.cmbCodTarifaImpuesto.Location = New System.Drawing.Point(100, 52)
        Me.cmbCodTarifaImpuesto.Name = "cmbCodTarifaImpuesto"
        Me.cmbCodTarifaImpuesto.Size = New System.Drawing.Size(150, 24)
        Me.cmbCodTarifaImpuesto.TabIndex = 5
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(260, 55)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(90, 20)
        Me.Label44.TabIndex = 6
        Me.Label44.Text = "CABYS"
        '
        'txtCodCabys
        '
        Me.txtCodCabys.Location = New System.Drawing.Point(350, 52)
        Me.txtCodCabys.Name = "txtCodCabys"
        Me.txtCodCabys.Size = New System.Drawing.Size(140, 22)
        Me.txtCodCabys.TabIndex = 7
        '
        'frEliminar
        '
        Me.frEliminar.Controls.Add(Me.lblInfo)
        Me.frEliminar.Controls.Add(Me.lblDescripcion)
        Me.frEliminar.Controls.Add(Me.cmdEliminarProducto)
        Me.frEliminar.Controls.Add(Me.cmdCancelarEliminar)
        Me.frEliminar.Location = New System.Drawing.Point(490, 30)
        Me.frEliminar.Name = "frEliminar"
        Me.frEliminar.Size = New System.Drawing.Size(525, 560)
        Me.frEliminar.TabIndex = 44
        Me.frEliminar.Visible = False
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(20, 100)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(480, 30)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "¿Seguro que desea eliminar el producto?"
        '
        'lblDescripcion
        '
        Me.lblDescripcion.Location = New System.Drawing.Point(20, 140)
        Me.lblDescripcion.Name = "lblDescripcion"
        Me.lblDescripcion.Size = New System.Drawing.Size(480, 30)
        Me.lblDescripcion.TabIndex = 1
        '
        'cmdEliminarProducto
        '
        Me.cmdEliminarProducto.Location = New System.Drawing.Point(20, 190)
        Me.cmdEliminarProducto.Name = "cmdEliminarProducto"
        Me.cmdEliminarProducto.Size = New System.Drawing.Size(120, 40)
        Me.cmdEliminarProducto.TabIndex = 2
        Me.cmdEliminarProducto.Text = "Eliminar"
        Me.cmdEliminarProducto.UseVisualStyleBackColor = True
        '
        'cmdCancelarEliminar
        '
        Me.cmdCancelarEliminar.Location = New System.Drawing.Point(150, 190)
        Me.cmdCancelarEliminar.Name = "cmdCancelarEliminar"
        Me.cmdCancelarEliminar.Size = New System.Drawing.Size(120, 40)
        Me.cmdCancelarEliminar.TabIndex = 3
        Me.cmdCancelarEliminar.Text = "Cancelar"
        Me.cmdCancelarEliminar.UseVisualStyleBackColor = True
        '
        'frProveedores
        '
        Me.frProveedores.Controls.Add(Me.Label19)
        Me.frProveedores.Controls.Add(Me.Label20)
        Me.frProveedores.Controls.Add(Me.cbProveedorAux)
        Me.frProveedores.Controls.Add(Me.PictureBox4)
        Me.frProveedores.Controls.Add(Me.Label21)
        Me.frProveedores.Controls.Add(Me.txtCosteAux)
        Me.frProveedores.Controls.Add(Me.cmdAddProveedor)
        Me.frProveedores.Controls.Add(Me.gridProveedores)
        Me.frProveedores.Controls.Add(Me.cmdSalirProveedor)
        Me.frProveedores.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.frProveedores.Location = New System.Drawing.Point(600, 40)
        Me.frProveedores.Name = "frProveedores"
        Me.frProveedores.Size = New System.Drawing.Size(380, 300)
        Me.frProveedores.TabIndex = 45
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(10, 5)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(300, 20)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Otros proveedores"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(10, 35)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(70, 20)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Proveedor"
        '
        'cbProveedorAux
        '
        Me.cbProveedorAux.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProveedorAux.Location = New System.Drawing.Point(80, 32)
        Me.cbProveedorAux.Name = "cbProveedorAux"
        Me.cbProveedorAux.Size = New System.Drawing.Size(220, 24)
        Me.cbProveedorAux.TabIndex = 2
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Location = New System.Drawing.Point(305, 32)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox4.TabIndex = 3
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(10, 65)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(70, 20)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "Coste"
        '
        'txtCosteAux
        '
        Me.txtCosteAux.Location = New System.Drawing.Point(80, 62)
        Me.txtCosteAux.Name = "txtCosteAux"
        Me.txtCosteAux.Size = New System.Drawing.Size(90, 22)
        Me.txtCosteAux.TabIndex = 5
        '
        'cmdAddProveedor
        '
        Me.cmdAddProveedor.Location = New System.Drawing.Point(180, 60)
        Me.cmdAddProveedor.Name = "cmdAddProveedor"
        Me.cmdAddProveedor.Size = New System.Drawing.Size(80, 26)
        Me.cmdAddProveedor.TabIndex = 6
        Me.cmdAddProveedor.Text = "Añadir"
        Me.cmdAddProveedor.UseVisualStyleBackColor = True
        '
        'gridProveedores
        '
        Me.gridProveedores.AllowUserToAddRows = False
        Me.gridProveedores.AllowUserToDeleteRows = False
        Me.gridProveedores.BackgroundColor = System.Drawing.Color.White
        Me.gridProveedores.Location = New System.Drawing.Point(10, 95)
        Me.gridProveedores.Name = "gridProveedores"
        Me.gridProveedores.ReadOnly = True
        Me.gridProveedores.RowHeadersVisible = False
        Me.gridProveedores.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridProveedores.Size = New System.Drawing.Size(360, 160)
        Me.gridProveedores.TabIndex = 7
        '
        'cmdSalirProveedor
        '
        Me.cmdSalirProveedor.Location = New System.Drawing.Point(10, 262)
        Me.cmdSalirProveedor.Name = "cmdSalirProveedor"
        Me.cmdSalirProveedor.Size = New System.Drawing.Size(80, 30)
        Me.cmdSalirProveedor.TabIndex = 8
        Me.cmdSalirProveedor.Text = "Cerrar"
        Me.cmdSalirProveedor.UseVisualStyleBackColor = True
        '
        'fr_NuevoCodigo
        '
        Me.fr_NuevoCodigo.Controls.Add(Me.fr_NuevoCodigo_2)
        Me.fr_NuevoCodigo.Location = New System.Drawing.Point(490, 30)
        Me.fr_NuevoCodigo.Name = "fr_NuevoCodigo"
        Me.fr_NuevoCodigo.Size = New System.Drawing.Size(525, 560)
        Me.fr_NuevoCodigo.TabIndex = 46
        Me.fr_NuevoCodigo.Visible = False
        '
        'fr_NuevoCodigo_2
        '
        Me.fr_NuevoCodigo_2.Controls.Add(Me.Label30)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.lblProducto)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.Label23)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.txtNuevoCodigo)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.grid_Codigos)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.cmdCancelarCod)
        Me.fr_NuevoCodigo_2.Location = New System.Drawing.Point(10, 10)
        Me.fr_NuevoCodigo_2.Name = "fr_NuevoCodigo_2"
        Me.fr_NuevoCodigo_2.Size = New System.Drawing.Size(400, 400)
        Me.fr_NuevoCodigo_2.TabIndex = 0
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(10, 10)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(150, 20)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Códigos de barras de:"
        '
        'lblProducto
        '
        Me.lblProducto.Location = New System.Drawing.Point(160, 10)
        Me.lblProducto.Name = "lblProducto"
        Me.lblProducto.Size = New System.Drawing.Size(230, 20)
        Me.lblProducto.TabIndex = 1
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(10, 40)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(100, 20)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "Nuevo código"
        '
        'txtNuevoCodigo
        '
        Me.txtNuevoCodigo.Location = New System.Drawing.Point(110, 38)
        Me.txtNuevoCodigo.Name = "txtNuevoCodigo"
        Me.txtNuevoCodigo.Size = New System.Drawing.Size(200, 22)
        Me.txtNuevoCodigo.TabIndex = 3
        '
        'grid_Codigos
        '
        Me.grid_Codigos.AllowUserToAddRows = False
        Me.grid_Codigos.AllowUserToDeleteRows = False
        Me.grid_Codigos.BackgroundColor = System.Drawing.Color.White
        Me.grid_Codigos.Location = New System.Drawing.Point(10, 70)
        Me.grid_Codigos.Name = "grid_Codigos"
        Me.grid_Codigos.ReadOnly = True
        Me.grid_Codigos.RowHeadersVisible = False
        Me.grid_Codigos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_Codigos.Size = New System.Drawing.Size(380, 280)
        Me.grid_Codigos.TabIndex = 4
        '
        'cmdCancelarCod
        '
        Me.cmdCancelarCod.Location = New System.Drawing.Point(10, 358)
        Me.cmdCancelarCod.Name = "cmdCancelarCod"
        Me.cmdCancelarCod.Size = New System.Drawing.Size(80, 30)
        Me.cmdCancelarCod.TabIndex = 5
        Me.cmdCancelarCod.Text = "Cerrar"
        Me.cmdCancelarCod.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.frOkCancel)
        Me.Panel2.Controls.Add(Me.cmdNuevo)
        Me.Panel2.Controls.Add(Me.cmdEliminar)
        Me.Panel2.Controls.Add(Me.cmdAyuda)
        Me.Panel2.Controls.Add(Me.cmdYoutube)
        Me.Panel2.Controls.Add(Me.cmdSalir)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel2.Location = New System.Drawing.Point(0, 638)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1024, 82)
        Me.Panel2.TabIndex = 2
        '
        'cmdNuevo
        '
        Me.cmdNuevo.Location = New System.Drawing.Point(10, 10)
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(100, 50)
        Me.cmdNuevo.TabIndex = 0
        Me.cmdNuevo.Text = "Nuevo"
        Me.cmdNuevo.UseVisualStyleBackColor = True
        '
        'cmdEliminar
        '
        Me.cmdEliminar.Location = New System.Drawing.Point(120, 10)
        Me.cmdEliminar.Name = "cmdEliminar"
        Me.cmdEliminar.Size = New System.Drawing.Size(100, 50)
        Me.cmdEliminar.TabIndex = 1
        Me.cmdEliminar.Text = "Eliminar"
        Me.cmdEliminar.UseVisualStyleBackColor = True
        '
        'cmdAyuda
        '
        Me.cmdAyuda.Location = New System.Drawing.Point(800, 10)
        Me.cmdAyuda.Name = "cmdAyuda"
        Me.cmdAyuda.Size = New System.Drawing.Size(100, 50)
        Me.cmdAyuda.TabIndex = 2
        Me.cmdAyuda.Text = "Ayuda"
        Me.cmdAyuda.UseVisualStyleBackColor = True
        Me.cmdAyuda.Visible = False
        '
        'cmdYoutube
        '
        Me.cmdYoutube.Location = New System.Drawing.Point(690, 10)
        Me.cmdYoutube.Name = "cmdYoutube"
        Me.cmdYoutube.Size = New System.Drawing.Size(100, 50)
        Me.cmdYoutube.TabIndex = 3
        Me.cmdYoutube.Text = "Vídeos"
        Me.cmdYoutube.UseVisualStyleBackColor = True
        Me.cmdYoutube.Visible = False
        '
        'cmdSalir
        '
        Me.cmdSalir.Location = New System.Drawing.Point(914, 10)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(100, 50)
        Me.cmdSalir.TabIndex = 4
        Me.cmdSalir.Text = "Salir"
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'frOkCancel
        '
        Me.frOkCancel.Controls.Add(Me.cmdGuardar)
        Me.frOkCancel.Controls.Add(Me.cmdCancelar)
        Me.frOkCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.frOkCancel.Location = New System.Drawing.Point(0, 10)
        Me.frOkCancel.Name = "frOkCancel"
        Me.frOkCancel.Size = New System.Drawing.Size(1024, 60)
        Me.frOkCancel.TabIndex = 5
        Me.frOkCancel.Visible = False
        '
        'cmdGuardar
        '
        Me.cmdGuardar.Location = New System.Drawing.Point(10, 5)
        Me.cmdGuardar.Name = "cmdGuardar"
        Me.cmdGuardar.Size = New System.Drawing.Size(120, 50)
        Me.cmdGuardar.TabIndex = 0
        Me.cmdGuardar.Text = "Guardar"
        Me.cmdGuardar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(140, 5)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(120, 50)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'tmrResaltoBoton
        '
        Me.tmrResaltoBoton.Interval = 500
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 720)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Name = "frmPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Productos"
        CType(Me.grid_Codigos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridProveedores, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridProductos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picImagenTPV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frOkCancel.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.fr_NuevoCodigo_2.ResumeLayout(False)
        Me.fr_NuevoCodigo.ResumeLayout(False)
        Me.frProveedores.ResumeLayout(False)
        Me.frEliminar.ResumeLayout(False)
        Me.panelCR.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
