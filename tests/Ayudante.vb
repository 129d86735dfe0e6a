Imports System.Reflection

''' <summary>
''' What the tests share: the test database (reached through the same setting as the program),
''' the product screen opened as the program opens it, clicks, private calls, and the closing of
''' the dialogs that a job opens, so that no test hangs on one.
''' </summary>
Module Ayudante

    Public ReadOnly BD As ConexionBD.ConexionBD = ConexionBD.ConexionBD.AbrirConexion()

    ''' <summary>Empties the tables and puts in two suppliers, two sections with a subsection
    ''' each, and three products: water (1), an inactive yogurt (2) and a composite pack (3).</summary>
    Public Sub Preparar()
        For Each tabla In {"Productos.Productos", "Productos.Productos_aux", "Productos.Productos_Proveedores", "Productos.Articulos_CodigosBarras",
                           "Productos.Secciones", "Productos.SubSecciones", "Productos.Grupos", "Productos.cambioPrecios", "Productos.configuracion",
                           "Productos.Componentes", "Productos.RestriccionesEmpleado", "Productos.Incidencias", "Proveedores.Proveedores", "`Configuración`.CentralReservas"}
            BD.GrabacionBD("DELETE FROM " & tabla)
        Next
        BD.GrabacionBD("INSERT INTO Proveedores.Proveedores (Codigo, Nombre) VALUES (1, 'Aguas del Sur'), (2, 'Lácteos Norte')")
        BD.GrabacionBD("INSERT INTO Productos.Secciones (codigo, descripcion) VALUES (1, 'Bebidas'), (2, 'Lácteos')")
        BD.GrabacionBD("INSERT INTO Productos.SubSecciones (codigo, descripcion, codSeccion) VALUES (1, 'Aguas', 1), (2, 'Yogures', 2)")
        BD.GrabacionBD("INSERT INTO Productos.Productos (codigo, codigoBarra, nombre, precioCompra, precioSinIva, impuesto, idProveedor, idFamilia, idSubSeccion, unidades, stockMinimo, activo, elaborado, pasillo, fila, columna) VALUES " &
                       "(1, '8400000000017', 'Agua mineral', 0.2, 0.5, 10, 1, 1, 1, 100, 10, 1, 0, 'A1', 'F1', 'C1'), " &
                       "(2, '8400000000024', 'Yogur natural', 0.15, 0.4, 10, 2, 2, 2, 50, 5, 0, 0, 'A2', 'F2', 'C2'), " &
                       "(3, '8400000000031', 'Pack desayuno', 1, 2.5, 10, 1, 1, 1, 5, 1, 1, 1, 'A3', 'F3', 'C3')")
        BD.GrabacionBD("INSERT INTO Productos.configuracion (tipoVerifactu, consentimientoVerifactu) VALUES ('N', 0)")
    End Sub

    ''' <summary>Opens the product screen as the program's start does (its parameterless New).</summary>
    Public Function AbrirProductos() As frmPrincipal
        Preparar()
        Dim f As New frmPrincipal()
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Public Function Valor(sql As String) As Object
        Dim dt As DataTable = BD.ConsultaBD_DataTable(sql)
        Return If(dt.Rows.Count = 0, Nothing, dt.Rows(0)(0))
    End Function

    ''' <summary>Raises a control's Click as a user's click does, even where the control is hidden.</summary>
    Public Sub Clic(control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>Calls a private member of a form.</summary>
    Public Function Llamar(objeto As Object, nombre As String, ParamArray argumentos() As Object) As Object
        Return objeto.GetType().GetMethod(nombre, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(objeto, argumentos)
    End Function

    Public Function Campo(objeto As Object, nombre As String) As Object
        Return objeto.GetType().GetField(nombre, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(objeto)
    End Function

    ''' <summary>The text a dialog shows: a message box's message, or its labels.</summary>
    Public Function Texto(f As Form) As String
        Dim mensaje = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If mensaje IsNot Nothing Then Return CStr(mensaje.GetValue(f))
        Dim partes As New List(Of String)
        For Each c As Control In f.Controls
            partes.Add(c.Text)
        Next
        Return f.Text & " " & String.Join(" ", partes)
    End Function

    ''' <summary>
    ''' Runs a job and answers each modal dialog it opens with `responder` (by default: closed with
    ''' Cancel). Returns the text of each dialog, in order.
    ''' </summary>
    Public Function ConDialogos(trabajo As Action, Optional responder As Action(Of Form) = Nothing) As List(Of String)
        Dim vistos As New List(Of Form)
        Dim textos As New List(Of String)
        Dim reloj As New Timer With {.Interval = 100}
        Dim pendientes As New List(Of Form)
        ' Each tick answers the newest open dialog, the last to appear (again, if an answer did not
        ' close it yet). The answer runs after the tick, in the dialog's own loop, so that a
        ' message it opens gets its ticks too.
        AddHandler reloj.Tick, Sub()
                                   For Each nuevo In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible AndAlso Not vistos.Contains(x)).ToList()
                                       vistos.Add(nuevo)
                                       textos.Add(Texto(nuevo))
                                   Next
                                   Dim f As Form = vistos.LastOrDefault(Function(x) x.Visible AndAlso Not x.IsDisposed)
                                   If f Is Nothing OrElse pendientes.Contains(f) Then Exit Sub
                                   pendientes.Add(f)
                                   f.BeginInvoke(Sub()
                                                     If responder Is Nothing Then f.DialogResult = DialogResult.Cancel Else responder(f)
                                                     pendientes.Remove(f)
                                                 End Sub)
                               End Sub
        reloj.Start()
        Try
            trabajo()
        Finally
            reloj.Stop()
            reloj.Dispose()
        End Try
        Return textos
    End Function

    ''' <summary>Answers a file dialog as a user does: types the file's name and clicks Open.</summary>
    Public Sub ElegirFichero(dialogo As Form, ruta As String)
        Dim banderas = BindingFlags.NonPublic Or BindingFlags.Instance
        If dialogo.GetType().GetField("owner", banderas) Is Nothing Then
            dialogo.DialogResult = DialogResult.OK
            Return
        End If
        Dim propio As Object = Campo(dialogo, "owner")
        CType(GetType(FileDialog).GetField("fileNameComboBox", banderas).GetValue(propio), ComboBox).Text = ruta
        CType(GetType(FileDialog).GetField("openSaveButton", banderas).GetValue(propio), Button).PerformClick()
    End Sub

End Module
