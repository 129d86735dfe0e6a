' Stand-in for the suite's PermisosEmpleado library: an employee's restrictions, read from the
' stand-in's own table Productos.RestriccionesEmpleado (stubs/schema.sql).
Namespace PermisosEmpleado

    Public Class Permisos

        Public ReadOnly Property formulario As String
        Public ReadOnly Property modulo As String
        Public ReadOnly Property control As String

        Public Sub New(formulario As String, modulo As String, control As String)
            Me.formulario = formulario
            Me.modulo = modulo
            Me.control = control
        End Sub

        Public Overrides Function Equals(obj As Object) As Boolean
            Dim otro = TryCast(obj, Permisos)
            Return otro IsNot Nothing AndAlso String.Equals(formulario, otro.formulario, StringComparison.OrdinalIgnoreCase) AndAlso
                String.Equals(modulo, otro.modulo, StringComparison.OrdinalIgnoreCase) AndAlso String.Equals(control, otro.control, StringComparison.OrdinalIgnoreCase)
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return (formulario & "|" & modulo & "|" & control).ToLowerInvariant().GetHashCode()
        End Function

    End Class

    Public Class PermisosEmpleado

        Public ReadOnly Property codigo As String
        Public ReadOnly Property tag As String
        ''' <summary>Nothing until ObtenerListaRestricciones loads it.</summary>
        Public Property ListaRestricciones As List(Of Permisos)

        Public Sub New(codigo As String, tag As String)
            Me.codigo = codigo
            Me.tag = tag
        End Sub

        Private Function Leer(bd As ConexionBD.ConexionBD) As List(Of Permisos)
            Dim lista As New List(Of Permisos)
            Dim dt As DataTable = bd.ConsultaBD_DataTable("SELECT formulario, modulo, control FROM Productos.RestriccionesEmpleado WHERE idEmpleado=" & CLng(Val(codigo)))
            For Each fila As DataRow In dt.Rows
                lista.Add(New Permisos(fila("formulario").ToString(), fila("modulo").ToString(), fila("control").ToString()))
            Next
            Return lista
        End Function

        Public Sub ObtenerListaRestricciones(bd As ConexionBD.ConexionBD)
            ListaRestricciones = Leer(bd)
        End Sub

        ''' <summary>True where the employee may modify in that form and module (no "Modificar"
        ''' restriction).</summary>
        Public Function ObtenerRestriccionModificar(bd As ConexionBD.ConexionBD, formulario As String, modulo As String) As Boolean
            Return Not Leer(bd).Contains(New Permisos(formulario, modulo, "Modificar"))
        End Function

    End Class

End Namespace
