Public Class PruebasProductos

    <Fact>
    Public Sub Abrir_MuestraLosProductosDeLaBase()
        Dim f = AbrirProductos()
        Try
            Assert.Equal(2, f.gridProductos.Rows.Count)
            Assert.Equal("Agua mineral", f.txtDescripcion.Text)
            Assert.Equal(Color.LightYellow, f.gridProductos.Rows(1).DefaultCellStyle.BackColor)
        Finally
            f.Close()
        End Try
    End Sub

End Class
