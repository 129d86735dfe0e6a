' Modal dialog that asks for a positive quantity and returns it through CantidadComponente with
' DialogResult OK, or closes with DialogResult Cancel. The constructor stores the connection and
' utilities, then builds and colours the form through Colorear, whose colours the focus and load
' handlers reuse.
#Region "Librerias"
Imports Redimensionar
Imports Utilidades
#End Region

Public Class frmCantidadComponente

#Region "Varaibles"

#Region "Privadas"
    Private cd As Colorear
    Private ut As Utilidades1
    Private bd As ConexionBD.ConexionBD
#End Region

#End Region

#Region "Propiedades"
    ''' <summary>
    ''' Keeps its default of 0 unless Guardar accepts the input, so callers should read it only
    ''' after an OK result.
    ''' </summary>
    Public Property CantidadComponente() As Double
#End Region

#Region "Metodos"

#Region "Publicos"
    Public Sub New(ByVal _bd As ConexionBD.ConexionBD, ByVal _ut As Utilidades1)
        bd = _bd
        ut = _ut

        ' Must run after both fields are set, because ConstruirFormulario passes values from bd
        ' and ut into Colorear.
        ConstruirFormulario()
    End Sub
#End Region

#Region "Privados"

    Private Sub ConstruirFormulario()
        InitializeComponent()

        cd = New Colorear(bd.conexion, ut.disco_num, ut.proc)

        cd.ColorearFormulario(Me)
    End Sub

#End Region

#End Region

#Region "Eventos"

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        DialogResult = DialogResult.Cancel

        Me.Close()
    End Sub

    Private Sub cmdGuardar_Click(sender As System.Object, e As System.EventArgs) Handles cmdGuardar.Click
        ' Empty or non-numeric text, and values such as 0 or negatives, fall to the message and
        ' keep the dialog open.
        If IsNumeric(txtCantidad.Text) AndAlso CDbl(txtCantidad.Text) > 0 Then
            CantidadComponente = CDbl(txtCantidad.Text)

            DialogResult = Windows.Forms.DialogResult.OK

            Me.Close()
        Else
            MsgBox("Debe introducir una cantidad.",, "Atención")

            txtCantidad.Focus()
        End If
    End Sub

#Region "TextBox"
    Private Sub txtCantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        Dim c As New Comprobaciones.Comprobaciones

        ' The typed character is replaced by whatever textoNumerico returns for it, so that method
        ' decides what reaches the box.
        e.KeyChar = c.textoNumerico(e.KeyChar, sender, 2)

    End Sub

    Private Sub txtCantidad_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCantidad.GotFocus
        txtCantidad.BackColor = cd.ObtenerColor_Foco
        txtCantidad.SelectAll()
    End Sub

    Private Sub txtCantidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCantidad.LostFocus
        ' Restores the normal text box colour from cd after the focus highlight.
        txtCantidad.BackColor = cd.ObtenercolorTextBox
    End Sub

#End Region

    Private Sub frmCantidadComponente_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = cd.ObtenerColor_Barras

        txtCantidad.Focus()
    End Sub

#End Region
End Class
