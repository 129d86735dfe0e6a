''' <summary>
''' Asks to confirm the deletion of one of a product's extra barcodes, over the barcode panel at
''' the point and size that the product screen gives. OK deletes, Cancel keeps it.
''' </summary>
Public Class frmEliminarCBarras
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblCodigo As Label
    Friend WithEvents cmdAceptar As Button
    Friend WithEvents cmdCancelar As Button

    Public Sub New(punto As Point, tamaño As Size, _resizer As Redimensionar.Redimensionar, _colorear As Redimensionar.Colorear, codigo As String)
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.Manual
        Location = punto
        Size = tamaño
        BackColor = _colorear.ObtenerColor_Barras
        lblCodigo = New Label With {.Dock = DockStyle.Fill, .ForeColor = Color.White, .TextAlign = ContentAlignment.MiddleCenter, .Text = "¿Eliminar el código de barras " & codigo & "?"}
        cmdAceptar = New Button With {.Dock = DockStyle.Bottom, .Height = 40, .BackColor = Color.White, .Text = "Aceptar", .DialogResult = DialogResult.OK}
        cmdCancelar = New Button With {.Dock = DockStyle.Bottom, .Height = 40, .BackColor = Color.White, .Text = "Cancelar", .DialogResult = DialogResult.Cancel}
        Controls.Add(lblCodigo)
        Controls.Add(cmdAceptar)
        Controls.Add(cmdCancelar)
        AcceptButton = cmdAceptar
        CancelButton = cmdCancelar
    End Sub

End Class
