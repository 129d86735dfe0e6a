' Holds the product sheet's extra behaviour: loading and unlinking suppliers, opening the
' price-change window after licence and permission checks, picking a TPV colour and image, copying
' a product and managing its extra barcodes. The state shared by these handlers is the current
' product number codigo. The supplier and barcode queries filter on it, and CopyProduct sets it to
' 0. Many handlers call SetButtonsVisible(True) when _esModoLectura is True, so any edit made in
' read mode brings those buttons back. Barcodes flow from ShowNewCodePanel, through Enter in
' txtNuevoCodigo, into AñadirCodigoBarras, which reloads the grid through CargarCodigosBarras.
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtNuevoCodigo As TextBox
    Friend WithEvents tmrResaltoBoton As System.Windows.Forms.Timer


    Private Sub LoadSuppliers()
        ' Lists every supplier row linked to the current product number, and the grid shows
        ' whatever columns that table returns.
        Dim SQL As String = "Select * From Productos_Proveedores where codigo=" & codigo
        Dim dt As DataTable = _database.ConsultaBD_DataTable(SQL)
        gridProveedores.DataSource = dt
    End Sub

    Private Sub OnSupplierCellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridProveedores.CellClick
        ' Only clicks on a row go on. Any such click removes that supplier link for this product
        ' at once, with no prompt, and the grid is then reloaded.
        If e.RowIndex < 0 Then Exit Sub
        ' The delete is keyed on both the product number and codProveedor, so only the one
        ' product-supplier link is removed.
        _database.Delete_BD_Local("Productos_Proveedores", "codigo=" & codigo & " and codProveedor=" & gridProveedores.CurrentRow.Cells("codProveedor").Value)
        LoadSuppliers()
    End Sub

    Private Sub OpenPriceChange(sender As Object, e As EventArgs) Handles cmdCambioPrecios.Click
        ' When no display mode is set and the licence type is 2, the expired-module notice is
        ' shown instead and nothing else runs.
        If _displayMode = "" And _utilities.ObtenerTipoLic = 2 Then
            Dim frm As New Avisos.frmModCaducado
            frm.Show()
            Exit Sub
        End If

        'Si esta Activo la restriccion
        Dim permitirModificar As Boolean = True
        If _employeePermissions IsNot Nothing Then
            If _employeePermissions.ListaRestricciones IsNot Nothing Then
                ' The required permission is looked up in the employee's restriction list with
                ' Contains, so the match follows how Permisos defines equality. If it is found,
                ' the denied dialog is shown modally and the window is not opened. With no
                ' permissions object or no list, changing prices is allowed.
                Dim pNecesario As New PermisosEmpleado.Permisos("frmCambioPrecios", "", "btnCambiarPrecios")

                If _employeePermissions.ListaRestricciones.Contains(pNecesario) Then
                    permitirModificar = False

                    Dim frm2 As New Avisos.frmPermisoDenegado
                    frm2.ShowDialog()
                End If
            End If
        End If


        If permitirModificar = True Then
            Dim frm As CambioPrecios.frmCambioPrecios = CambioPrecios.frmCambioPrecios.Instance(_database, _utilities)
            frm.Show()
        End If

    End Sub


    Private Sub PickColor(sender As Object, e As EventArgs) Handles picColorTPV.Click
        Dim dialogo = New ColorDialog
        If dialogo.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Integer to String conversion, for example opaque red gives "-65536". The Tag
            ' therefore holds a signed ARGB number as text.
            Dim colorArgb As String = dialogo.Color.ToArgb
            If colorArgb.Length > 0 Then
                ' Late-bound on sender: the colour button keeps the ARGB text in Tag, as the rest
                ' of the form reads it, and shows the colour.
                sender.Tag = colorArgb
                sender.BackColor = dialogo.Color
                If _esModoLectura = True Then SetButtonsVisible(True)
            End If
        End If

    End Sub

    Private Sub PickImage(sender As Object, e As EventArgs) Handles picImagenTPV.Click
        Dim ofd As New OpenFileDialog()
        ofd.Title = "Selecciona la imagen de TPV: " & txtDescripcion.Text
        ofd.InitialDirectory = Application.StartupPath & "\imagenes\articulos\"
        ofd.Filter = "Archivos de imagen (*.jpg)|*.jpg"
        ofd.FilterIndex = 1
        ofd.RestoreDirectory = True
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim _ArchivoOrigen As String = ofd.FileName
            If _ArchivoOrigen.Length > 0 Then
                ' A file that is too large leaves the previous picture and its Tag as they were,
                ' and only a warning is shown.
                If IsFileSizeValid(_ArchivoOrigen) Then

                    ' The picture keeps the image path in Tag, as the save reads it, and shows it.
                    sender.Tag = _ArchivoOrigen
                    sender.Load(_ArchivoOrigen)

                    If _esModoLectura = True Then SetButtonsVisible(True)
                Else
                    MsgBox("No se ha podido aplicar la imagen porque excede los 300Kb de tamaño de archivo", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Advertencia")

                End If

            End If

        End If
    End Sub

    Private Function IsFileSizeValid(_Ruta As String) As Boolean
        Dim result As Boolean = False
        ' The check uses getTamFile's rounded kilobytes. 307,250 bytes is 300.05 KB, which rounds
        ' to 300.0 and passes. 307,300 bytes gives 300.1 and is refused. A missing file gives 0
        ' and passes.
        If getTamFile(_Ruta) <= 300 Then result = True

        Return result
    End Function


    Public Function getTamFile(path As String) As Double

        Dim info As New System.IO.FileInfo(path)

        If info.Exists Then
            ' Bytes are converted to kilobytes and rounded to one decimal.
            Return Math.Round(info.Length / 1024, 1)
        End If

        Return 0
    End Function


    Private Function IsFileSmall(_Ruta As String) As Boolean
        Dim size As Long
        size = FileLen(_Ruta)
        ' 307200 bytes is exactly 300 KB. The comparison here is on raw bytes, with no rounding as
        ' in IsFileSizeValid.
        If size > 307200 Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub OpenHelpVideos(sender As Object, e As EventArgs) Handles cmdYoutube.Click
        Process.Start("https://www.youtube.com/playlist?list=PL7nw_StDnqvhVtBQz5QAON78z8sUyh4T2")
    End Sub

    Private Sub ToggleComponentsButton(sender As Object, e As EventArgs) Handles chkActivo.CheckedChanged, chkElaborado.CheckedChanged
        ' Only chkElaborado decides the outcome, even when the event comes from chkActivo. In both
        ' branches cmdComponentes gets cmdSalir's colour back, so it starts from the plain colour
        ' whether the timer is started or stopped.
        If chkElaborado.Checked Then

            cmdComponentes.Visible = True
            tmrResaltoBoton.Enabled = True
            cmdComponentes.BackColor = cmdSalir.BackColor
        Else
            cmdComponentes.Visible = False
            tmrResaltoBoton.Enabled = False
            cmdComponentes.BackColor = cmdSalir.BackColor
        End If

        If _esModoLectura = True Then SetButtonsVisible(True)

    End Sub

    Private Sub CopyProduct(sender As Object, e As EventArgs) Handles cmdCopiarProducto.Click
        ' The other fields keep the source product's data. Only the code text changes, and codigo
        ' goes to 0, so the form no longer points at the source product's number.
        txtCodigo.Text = BuildUniqueCode(txtCodigo.Text)
        codigo = 0

        lblDescClonar.Text = "DUPLICANDO: " & txtDescripcion.Text
        lblDescClonar.Visible = True
    End Sub


    Private Function BuildUniqueCode(codigo As String) As String

        ' Codes longer than 13 characters are cut to 10, while codes of 11 to 13 characters stay
        ' whole. For example, "ABCDEFGHIJKLMN" becomes "ABCDEFGHIJ_1".
        If codigo.Length > 13 Then codigo = codigo.Substring(0, 10)
        Dim CodSugerido = codigo + "_1"


        ' Suffixes are tried as _1, _2, _3 and so on until CodeExists returns False. If "X_1" and
        ' "X_2" exist, the result is "X_3". The loop ends only when a free code is found.
        If (CodeExists(CodSugerido) = True) Then
            Dim bucle As Boolean = True
            Dim I As Integer = 2

            While (bucle = True)
                CodSugerido = codigo & "_" & I
                If (CodeExists(CodSugerido) = False) Then
                    bucle = False
                Else
                    I += 1
                End If
            End While
        End If

        Return CodSugerido
    End Function


    Private Function CodeExists(codigo As String) As Boolean
        Dim valor As Boolean = False

        Dim _codigoAlfa As String = codigo

        ' Single quotes are doubled so the code can sit inside the quoted SQL literal.
        _codigoAlfa = _codigoAlfa.Replace("'", "''")

        Dim SQL = "SELECT * FROM Productos where codigoBarra='" & _codigoAlfa & "'"

        'TENER EN CUETA EL ID_CLIENTE
        If (_database.idCliente > 0) Then
            SQL = SQL + " and idCliente=" & _database.idCliente

            If (_database.tienda > 0) Then
                SQL = SQL + " and Tienda=" & _database.tienda
            End If
        End If

        Dim sqlReader As DataTableReader = _database.ConsultaBD_DataTableReader(SQL)


        ' Only whether a first row exists matters, and its contents are not read.
        If sqlReader.Read Then
            valor = True
        End If

        Return valor
    End Function

    Private Sub OnPesoCheckedChanged(sender As Object, e As EventArgs) Handles optPeso.CheckedChanged

        If _esModoLectura = True Then SetButtonsVisible(True)

    End Sub

    Private Sub OnUnidadesCheckedChanged(sender As Object, e As EventArgs) Handles optUnidades.CheckedChanged
        If _esModoLectura = True Then SetButtonsVisible(True)

    End Sub

    Private Sub ShowNewCodePanel()

        CargarCodigosBarras(grid_Codigos, codigo)
        ' The panel is placed over Panel4 with the same top and height. It starts
        ' gridProductos.Left minus 10 to the right of Panel4's left edge and stretches to Panel3's
        ' width.
        fr_NuevoCodigo.Top = Panel4.Top
        fr_NuevoCodigo.Left = Panel4.Left + gridProductos.Left - 10
        fr_NuevoCodigo.Height = Panel4.Height
        fr_NuevoCodigo.Width = Panel3.Width - fr_NuevoCodigo.Left
        fr_NuevoCodigo.Visible = True
        Panel4.Enabled = True

        SetButtonsVisible(True)

        txtNuevoCodigo.Text = ""

        lblProducto.Text = txtDescripcion.Text

        txtNuevoCodigo.Focus()
    End Sub

    Private Sub OnAddCodeClick(sender As Object, e As EventArgs) Handles cmdNuevoCodigo.Click
        ShowNewCodePanel()
    End Sub

    Private Sub HideNewCodePanel(sender As Object, e As EventArgs) Handles cmdCancelarCod.Click
        fr_NuevoCodigo.Visible = False
        Panel4.Enabled = True
        SetButtonsVisible(True)
        ' After the panel closes, the selected product is shown again so the form matches its
        ' stored data.
        ShowSelectedProduct()
    End Sub

    Private Sub OnNewCodeKeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNuevoCodigo.KeyPress

        ' Enter arrives as character 13, the same value as Keys.Enter. The box is cleared only
        ' after a code is added, so a code that CheckCodeAvailable rejects stays in place for
        ' editing.
        If (Asc(e.KeyChar) = Keys.Enter) Then
            If CheckCodeAvailable(txtNuevoCodigo.Text) = True Then
                AñadirCodigoBarras(txtNuevoCodigo.Text, codigo, grid_Codigos)
                txtNuevoCodigo.Text = ""
            End If
        End If

    End Sub

    Public Sub AñadirCodigoBarras(nuevocodigo As String, codigo As Long, ByRef grid As DataGridView)
        ' An empty code causes neither an insert nor a grid reload.
        If nuevocodigo = "" Then
            Return
        End If

        nuevocodigo = nuevocodigo.Replace("'", "''")

        Dim SQL As String = ""
        ' The three assignments build one "column='value'," list that Insert_BD_Local receives as
        ' its field text.
        SQL = SQL & "NUEVOCODIGO='" & nuevocodigo & "',"
        ' Date.Now is written as text in one sortable format, whatever the culture, as the listing
        ' sorts on FECHA.
        SQL = SQL & "FECHA='" & Date.Now.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "',"
        ' The product number is stored as quoted text in COD.
        SQL = SQL & "COD='" & codigo & "',"

        _database.Insert_BD_Local("Articulos_CodigosBarras", SQL, "")

        'Cargamos el Grid
        CargarCodigosBarras(grid, codigo)

    End Sub

    Public Sub CargarCodigosBarras(ByRef grid As DataGridView, codigo As Long)
        ' COD is matched as quoted text, in the same form AñadirCodigoBarras writes it.
        Dim SQL As String = "SELECT * FROM Articulos_CodigosBarras WHERE COD='" & codigo & "' Order by FECHA DESC "
        Dim dt As DataTable = _database.ConsultaBD_DataTable(SQL)
        grid.DataSource = dt
    End Sub

End Class
