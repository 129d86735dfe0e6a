' Stand-in for the suite's Comprobaciones library: the key filter of numeric text boxes.
Namespace Comprobaciones

    Public Class Comprobaciones

        ''' <summary>Returns the key when it keeps the box a number with at most `decimales`
        ''' decimals, or an editing key; any other key is refused (Nothing char).</summary>
        Public Function textoNumerico(tecla As Char, caja As Object, decimales As Integer) As Char
            If Char.IsControl(tecla) Then Return tecla
            Dim separador As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
            Dim tb As TextBoxBase = TryCast(caja, TextBoxBase)
            Dim texto As String = If(tb Is Nothing, "", tb.Text.Remove(tb.SelectionStart, tb.SelectionLength))
            Dim posicion As Integer = If(tb Is Nothing, 0, tb.SelectionStart)
            Dim nuevo As String = texto.Insert(posicion, tecla)
            If Not Char.IsDigit(tecla) AndAlso tecla.ToString() <> separador Then Return Nothing
            Dim partes() As String = nuevo.Split(New String() {separador}, StringSplitOptions.None)
            If partes.Length > 2 OrElse (partes.Length = 2 AndAlso partes(1).Length > decimales) Then Return Nothing
            Return tecla
        End Function

    End Class

End Namespace
