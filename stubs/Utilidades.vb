' Stand-in for the suite's Utilidades library: the licence checks and machine values this program
' calls. The licence checks stay in force: this stand-in always refuses.
Namespace Utilidades

    Public Class Utilidades1

        Public ReadOnly Property disco_num As String
        Public ReadOnly Property proc As String

        Public Sub New(conexion As System.Data.Common.DbConnection, servidor As String, bd As String, usuario As String, ruta As String)
            disco_num = Environment.MachineName
            proc = Environment.ProcessorCount.ToString()
        End Sub

        ''' <summary>The licence type; 0 is the type with no licence, the only one given here.</summary>
        Public Function ObtenerTipoLic() As Integer
            Return 0
        End Function

        ''' <summary>True when the licence's item limit is reached: always, with no licence.</summary>
        Public Function ComprobarLimiteItems(limite As String) As Boolean
            Return True
        End Function

    End Class

End Namespace
