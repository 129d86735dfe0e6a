' Stand-ins for the suite's other editors (sections, subsections, suppliers, price change):
' not rebuilt. One small shared form lists a table and lets the user add rows to it.
Namespace Editores

    Public Class frmTabla
        Inherits Form

        Private ReadOnly _adaptador As MySqlDataAdapter
        Private ReadOnly _tabla As New DataTable
        Public ReadOnly grid As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToDeleteRows = False, .AllowUserToAddRows = False}
        ''' <summary>The key of the row added or chosen when the form closes with OK.</summary>
        Public codigo As Integer

        Public Sub New(bd As ConexionBD.ConexionBD, titulo As String, consulta As String, clave As String)
            Text = titulo
            ClientSize = New Size(640, 400)
            StartPosition = FormStartPosition.CenterScreen
            _adaptador = New MySqlDataAdapter(consulta, bd.conexion.ConnectionString)
            ' One statement a row, so that each new row gets its own key back.
            _adaptador.UpdateBatchSize = 1
            Dim constructor As New MySqlCommandBuilder(_adaptador)
            _adaptador.InsertCommand = constructor.GetInsertCommand()
            ' A row added here takes the key the server gave it.
            AddHandler _adaptador.RowUpdated, Sub(s, e)
                                                  If e.StatementType = StatementType.Insert Then e.Row(clave) = e.Command.LastInsertedId
                                              End Sub
            _adaptador.Fill(_tabla)
            grid.DataSource = _tabla
            ' A row is added to the table, not through the grid's own new row (under Mono, committing
            ' that one ends the program), and made current for the user to fill in.
            Dim cmdAnadir As New Button With {.Text = "Añadir", .Dock = DockStyle.Bottom}
            AddHandler cmdAnadir.Click, Sub()
                                            _tabla.Rows.Add(_tabla.NewRow())
                                            grid.CurrentCell = grid.Rows(grid.Rows.Count - 1).Cells(1)
                                            grid.Focus()
                                        End Sub
            Dim cmdAceptar As New Button With {.Text = "Aceptar", .Dock = DockStyle.Bottom}
            AddHandler cmdAceptar.Click, Sub()
                                             grid.EndEdit()
                                             _adaptador.Update(_tabla)
                                             If grid.CurrentRow IsNot Nothing Then codigo = CInt(grid.CurrentRow.Cells(clave).Value)
                                             DialogResult = DialogResult.OK
                                         End Sub
            Controls.Add(grid)
            Controls.Add(cmdAnadir)
            Controls.Add(cmdAceptar)
        End Sub

    End Class

End Namespace

Namespace Secciones

    Public Class frmPrincipal
        Inherits Editores.frmTabla

        Public Sub New(bd As ConexionBD.ConexionBD)
            MyBase.New(bd, "Secciones", "SELECT codigo, descripcion, idCliente, tienda FROM Productos.Secciones", "codigo")
        End Sub

        Public Shared ReadOnly Property Instance(bd As ConexionBD.ConexionBD, ut As Utilidades.Utilidades1) As frmPrincipal
            Get
                Return New frmPrincipal(bd)
            End Get
        End Property

    End Class

End Namespace

Namespace SubSecciones

    Public Class frmPrincipal
        Inherits Editores.frmTabla

        Public Sub New(bd As ConexionBD.ConexionBD)
            MyBase.New(bd, "Subsecciones", "SELECT codigo, descripcion, codSeccion FROM Productos.SubSecciones", "codigo")
        End Sub

        Public Shared ReadOnly Property Instance(bd As ConexionBD.ConexionBD, ut As Utilidades.Utilidades1) As frmPrincipal
            Get
                Return New frmPrincipal(bd)
            End Get
        End Property

    End Class

End Namespace

Namespace Proveedores

    Public Class frmPrincipal
        Inherits Editores.frmTabla

        Public Sub New(bd As ConexionBD.ConexionBD)
            MyBase.New(bd, "Proveedores", "SELECT Codigo, Nombre, Cuenta, IdTienda FROM Proveedores.Proveedores", "Codigo")
        End Sub

        Public Shared ReadOnly Property Instance(bd As ConexionBD.ConexionBD, ut As Utilidades.Utilidades1, permisos As PermisosEmpleado.PermisosEmpleado, seleccion As Boolean) As frmPrincipal
            Get
                Return New frmPrincipal(bd)
            End Get
        End Property

    End Class

End Namespace

Namespace CambioPrecios

    Public Class frmCambioPrecios
        Inherits Form

        Public Shared ReadOnly Property Instance(bd As ConexionBD.ConexionBD, ut As Utilidades.Utilidades1) As frmCambioPrecios
            Get
                Return New frmCambioPrecios With {.Text = "Cambio de precios", .StartPosition = FormStartPosition.CenterScreen}
            End Get
        End Property

    End Class

End Namespace
