' Stand-in for the suite's FacturacionElectronicaPV library: the VeriFactu consent flag, read
' from Productos.configuracion.
Namespace FacturacionElectronicaPV

    Public Class ConexionNet

        Public ReadOnly Property conexion As System.Data.Common.DbConnection

        Public Sub New(conexion As System.Data.Common.DbConnection)
            Me.conexion = conexion
        End Sub

    End Class

    Public Class FuncionesComunes

        Public Shared Function TieneActivadoConsentimientoVeriFactu(cn As ConexionNet) As Boolean
            Try
                Using conexion As New MySqlConnection(cn.conexion.ConnectionString)
                    conexion.Open()
                    Using cmd As New MySqlCommand("SELECT consentimientoVerifactu FROM Productos.configuracion LIMIT 1", conexion)
                        Dim valor As Object = cmd.ExecuteScalar()
                        Return valor IsNot Nothing AndAlso Not IsDBNull(valor) AndAlso CBool(valor)
                    End Using
                End Using
            Catch ex As Exception
                Console.Error.WriteLine("FacturacionElectronicaPV: " & ex.Message)
                Return False
            End Try
        End Function

    End Class

End Namespace
