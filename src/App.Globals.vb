Namespace Global.App.Globals

    ''' <summary>
    ''' The program's hidden strings, looked up by their offset in an encoded table that is not
    ''' part of these sources. Without it no string is decoded: every lookup gives an empty string.
    ''' </summary>
    Public NotInheritable Class StringConstants

        Public Shared Function GetString(offset As Integer) As String
            Return String.Empty
        End Function

    End Class

    ''' <summary>
    ''' The program's hidden numbers, looked up like StringConstants: without the encoded table
    ''' every lookup gives 0.
    ''' </summary>
    Public NotInheritable Class NumericConstants

        Public Shared Function GetValue(offset As Integer) As Integer
            Return 0
        End Function

    End Class

End Namespace
