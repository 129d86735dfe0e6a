' Stand-in for the suite's Redimensionar library: form scaling and the suite's colour scheme,
' here plain fixed colours.
Namespace Redimensionar

    Public Class Redimensionar

        ''' <summary>Scales the form from its designed size to the working area.</summary>
        Public Sub CambiarTamaño(formulario As Form, ancho As Integer, alto As Integer, anchoPantalla As Integer, altoPantalla As Integer)
            If ancho <= 0 OrElse alto <= 0 Then Exit Sub
            formulario.Scale(New SizeF(CSng(anchoPantalla / ancho), CSng(altoPantalla / alto)))
        End Sub

    End Class

    Public Class Colorear

        Public Sub New(conexion As System.Data.Common.DbConnection, disco As String, proc As String)
        End Sub

        Public Function ObtenerColor_Barras() As Color
            Return Color.FromArgb(64, 64, 64)
        End Function

        Public Function ObtenerColor_Foco() As Color
            Return Color.Yellow
        End Function

        Public Function ObtenercolorTextBox() As Color
            Return Color.White
        End Function

        Public Sub ColorearFormulario(formulario As Form)
            formulario.BackColor = ObtenerColor_Barras()
        End Sub

    End Class

End Namespace
