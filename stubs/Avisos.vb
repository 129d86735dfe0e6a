' Stand-in for the suite's Avisos library: plain notices with a close button.
Namespace Avisos

    Public Class frmAviso
        Inherits Form

        Public ReadOnly Property lblMensaje As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}

        Public Sub New(mensaje As String)
            Text = "Aviso"
            ClientSize = New Size(360, 140)
            StartPosition = FormStartPosition.CenterScreen
            FormBorderStyle = FormBorderStyle.FixedDialog
            lblMensaje.Text = mensaje
            Dim cmdCerrar As New Button With {.Text = "Cerrar", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
            Controls.Add(lblMensaje)
            Controls.Add(cmdCerrar)
            AcceptButton = cmdCerrar
        End Sub

    End Class

    Public Class frmPermisoDenegado
        Inherits frmAviso

        Public Sub New(Optional modo As Boolean = False)
            MyBase.New("No tiene permiso para acceder a esta función.")
        End Sub

    End Class

    Public Class frmModCaducado
        Inherits frmAviso

        Public Sub New()
            MyBase.New("El módulo ha caducado o no tiene licencia.")
        End Sub

    End Class

    Public Class frmAvisoLimite
        Inherits frmAviso

        Public Sub New(limite As String)
            MyBase.New("Se ha alcanzado el límite de la licencia (" & limite & ").")
        End Sub

    End Class

End Namespace
