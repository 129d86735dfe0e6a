' Holds the state of a window for the components of a parent product, identified by a code and a
' description. One constructor takes the database connection, utilities, permissions and parent
' data from the caller. The other builds them itself from stored constants. Both store their state
' first and then call SetupForm. The shared Instance property keeps a single window for the whole
' program.
Imports App.Globals

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmComponentes
    Inherits System.Windows.Forms.Form

    '--> Objeto para redimensionar ventana
    Dim _resizer As Redimensionar.Redimensionar
    Dim _colorizer As Redimensionar.Colorear

    ' Propiedad codigo
    Private _parentCode As Long = 0
    Private _parentDescription As String = ""
    Private _displayMode As String = ""

    ' Objeto de utilidades
    Private _utilities As Utilidades.Utilidades1

    ' Objeto de permisos del usuario conectado
    Private _employeePermissions As PermisosEmpleado.PermisosEmpleado

    Private _isEditingEnabled As Boolean = False

    ' Instancia única de la ventana.
    Private Shared _instance As frmComponentes = Nothing

    Private _components As System.ComponentModel.IContainer

    Friend WithEvents coste_componente As DataGridViewTextBoxColumn
    Friend WithEvents precio_componente As DataGridViewTextBoxColumn
    Friend WithEvents codPadre_componente As DataGridViewTextBoxColumn
    Friend WithEvents CodHijo_componente As DataGridViewTextBoxColumn

    Private _isReadOnly As Boolean = False

    ' Conexión a la base de datos
    Private _database As ConexionBD.ConexionBD

    Private _configLevel As Integer = 0

    ' Variables para controlar la edición de los productos
    Public codigo As Long = 0
    Private _bindingSource As New BindingSource

    ''' <summary>
    ''' Every field is assigned before SetupForm runs, so setup can use the caller's connection,
    ''' permissions and parent code.
    ''' </summary>
    Public Sub New(_bd As ConexionBD.ConexionBD, _ut As Utilidades.Utilidades1, _empAcceso As PermisosEmpleado.PermisosEmpleado, _codigo As Long, _nomProdPadre As String)
        Me._database = _bd
        Me._utilities = _ut
        Me._parentCode = _codigo
        Me._employeePermissions = _empAcceso
        Me._parentDescription = _nomProdPadre
        SetupForm()
    End Sub

    Public Sub New()
        ' Without a caller, the parent code and the permissions come from numeric and string
        ' constants, and the parent description stays empty.
        Me._parentCode = NumericConstants.GetValue(2624)

        ' Configuramos el código del producto y tenemos permiso de configuración
        Me._employeePermissions = New PermisosEmpleado.PermisosEmpleado(CStr(NumericConstants.GetValue(2628)), StringConstants.GetString(6524))

        ' Creamos la BD y el objeto utilidades
        Me._database = ConexionBD.ConexionBD.AbrirConexion()
        ' The utilities object is built on _database.conexion, so the connection must be opened on
        ' the line above first.
        Me._utilities = New Utilidades.Utilidades1(_database.conexion, StringConstants.GetString(6541), StringConstants.GetString(6562), StringConstants.GetString(6583), Application.StartupPath)

        SetupForm()
    End Sub

    Public Shared ReadOnly Property Instance(_bd As ConexionBD.ConexionBD, _ut As Utilidades.Utilidades1, _empAcceso As PermisosEmpleado.PermisosEmpleado, _codigoPadre As Long, _nomProdPadre As String) As frmComponentes
        Get
            ' Only the first access builds the window from the given arguments.
            If _instance Is Nothing Then
                _instance = New frmComponentes(_bd, _ut, _empAcceso, _codigoPadre, _nomProdPadre)
            Else
                ' Later accesses just bring the existing window to the front. Their arguments are
                ' ignored, so a different parent code never reaches it.
                _instance.Activate()
            End If
            Return _instance
        End Get
    End Property

End Class
