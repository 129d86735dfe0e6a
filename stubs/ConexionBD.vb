' Stand-in for the suite's ConexionBD library: the program's one connection to its database
' server, here MariaDB through MySqlConnector. Only the members this program calls.
Imports System.Text.RegularExpressions

Namespace ConexionBD

    Public Class ConexionBD

        ''' <summary>The connection string comes from the PRODUCTOS_CONEXION setting (environment);
        ''' by default the MariaDB server of this machine.</summary>
        Public Const CONEXION_POR_DEFECTO As String = "Server=localhost;Port=3306;User ID=productos;Password=productos;Database=Productos;"

        Public Property conexion As MySqlConnection
        Public Property idCliente As Integer
        Public Property tienda As Integer

        Public Shared Function AbrirConexion() As ConexionBD
            Dim cadena As String = Environment.GetEnvironmentVariable("PRODUCTOS_CONEXION")
            If String.IsNullOrEmpty(cadena) Then cadena = CONEXION_POR_DEFECTO
            Return New ConexionBD With {.conexion = New MySqlConnection(cadena)}
        End Function

        ''' <summary>The server this stands in for took SELECT TOP n; MariaDB takes LIMIT n.</summary>
        Private Shared Function Traducir(sql As String) As String
            Dim m As Match = Regex.Match(sql, "^\s*select\s+top\s+(\d+)\s+", RegexOptions.IgnoreCase)
            If Not m.Success Then Return sql
            Return "SELECT " & sql.Substring(m.Length).TrimEnd().TrimEnd(";"c) & " LIMIT " & m.Groups(1).Value
        End Function

        Private Function Ejecutar(sql As String, Optional parametros As Dictionary(Of String, Object) = Nothing) As Object
            ' A failed statement is written to standard error and gives an empty result, as the
            ' callers never catch and always read one.
            Try
                Using cn As New MySqlConnection(conexion.ConnectionString)
                    cn.Open()
                    Using cmd As New MySqlCommand(Traducir(sql), cn)
                        If parametros IsNot Nothing Then
                            For Each p In parametros
                                cmd.Parameters.AddWithValue(p.Key, If(p.Value, DBNull.Value))
                            Next
                        End If
                        If sql.TrimStart().StartsWith("select", StringComparison.OrdinalIgnoreCase) Then
                            Dim dt As New DataTable()
                            Using rd = cmd.ExecuteReader()
                                dt.Load(rd)
                            End Using
                            Return dt
                        End If
                        Return cmd.ExecuteNonQuery()
                    End Using
                End Using
            Catch ex As Exception
                Console.Error.WriteLine("ConexionBD: " & ex.Message & " -- " & sql)
                If sql.TrimStart().StartsWith("select", StringComparison.OrdinalIgnoreCase) Then Return New DataTable()
                Return 0
            End Try
        End Function

        Public Function ConsultaBD_DataTable(sql As String) As DataTable
            Return CType(Ejecutar(sql), DataTable)
        End Function

        Public Function ConsultaBD_DataTableReader(sql As String) As DataTableReader
            Return ConsultaBD_DataTable(sql).CreateDataReader()
        End Function

        ''' <summary>Runs a statement with its values as @name parameters; rows affected.</summary>
        Public Function GrabacionBD(sql As String, Optional parametros As Dictionary(Of String, Object) = Nothing) As Integer
            Return CInt(Ejecutar(sql, parametros))
        End Function

        ''' <summary>campos is "campo='valor', ..." (a trailing comma is allowed).</summary>
        Public Function Insert_BD_Local(tabla As String, campos As String, condicion As String) As Integer
            Return GrabacionBD("INSERT INTO " & tabla & " SET " & campos.Trim().TrimEnd(","c))
        End Function

        Public Function Delete_BD_Local(tabla As String, condicion As String) As Integer
            Return GrabacionBD("DELETE FROM " & tabla & " WHERE " & condicion)
        End Function

        ''' <summary>Logs an incident in the stand-in's own table (stubs/schema.sql).</summary>
        Public Sub GenerarIncidencia(modulo As String, dato1 As String, dato2 As String, dato3 As String, formulario As String, idEmpleado As Long, descripcion As String)
            GrabacionBD("INSERT INTO Productos.Incidencias (modulo, dato1, dato2, dato3, formulario, idEmpleado, descripcion, fecha) VALUES (@m, @d1, @d2, @d3, @f, @e, @d, NOW())",
                        New Dictionary(Of String, Object) From {{"@m", modulo}, {"@d1", dato1}, {"@d2", dato2}, {"@d3", dato3}, {"@f", formulario}, {"@e", idEmpleado}, {"@d", descripcion}})
        End Sub

    End Class

End Namespace
