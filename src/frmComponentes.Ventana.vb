Imports App.Globals

Partial Public Class frmComponentes
    Inherits System.Windows.Forms.Form

    Private Sub SetupForm()

        Call InitializeComponent()
        _resizer = New Redimensionar.Redimensionar
        _resizer.CambiarTamaño(Me, Me.Width, Me.Height, Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height)

        ' _database and _utilities must already be assigned when this runs, because the colour
        ' scheme is read through their connection and values.
        _colorizer = New Redimensionar.Colorear(_database.conexion, _utilities.disco_num, _utilities.proc)
        _colorizer.ColorearFormulario(Me)
        ''Se declara las preferencias del sistema
        If If(LCase(_database.conexion.ConnectionString).Contains(StringConstants.GetString(365)), 1, 0) = NumericConstants.GetValue(268) Then
            _displayMode = StringConstants.GetString(402)
        ElseIf LCase(_database.conexion.ConnectionString).Contains(StringConstants.GetString(431)) Or LCase(_database.conexion.ConnectionString).Contains(StringConstants.GetString(440)) Then
            ' Only this branch changes the editing flag. The first branch sets the display mode
            ' but keeps whatever value the flag already had.
            _isEditingEnabled = CBool(NumericConstants.GetValue(272))
            _displayMode = StringConstants.GetString(402)
        End If

        ' This must follow the display mode detection, which sets the flag.
        If If(_isEditingEnabled, 1, 0) = NumericConstants.GetValue(276) Then
            ReconfigurarFormulario_smallvsFulLHD()
        End If

        lblDescClonar.Text = _parentDescription
    End Sub

    ''' <summary>Below Full HD the window takes the whole working area.</summary>
    Private Sub ReconfigurarFormulario_smallvsFulLHD()
        If Screen.PrimaryScreen.WorkingArea.Width < 1920 Then Me.WindowState = FormWindowState.Maximized
    End Sub
End Class
