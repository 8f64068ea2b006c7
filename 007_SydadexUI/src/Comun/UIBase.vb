Imports Sydadex.BI.Core

Namespace Comun
    ''' <summary>
    ''' Base de los presentadores UIxxx: une un elemento del modelo (Base) con sus acciones
    ''' (<see cref="AutoAcciones"/>, los métodos con <see cref="AccionAttribute"/>) y su formulario de propiedades.
    ''' UIRepo crea uno por elemento según su <see cref="AttMetaClase"/>.
    ''' </summary>
    Public MustInherit Class UIBase
        Implements IUIBase

        Protected _Base As ClaseBase
        Private _AutoAcciones As AutoAcciones

        ''' <summary>Color de fondo de los árboles y listas de los diseñadores.</summary>
        Public Shared ReadOnly ColorFondo As Color = Color.White

        Public Sub New(ByVal miBase As ClaseBase)
            If miBase Is Nothing Then Throw New ArgumentNullException("miBase")
            _Base = miBase
            _AutoAcciones = New AutoAcciones(Me, miBase)
            PostConstructor()
        End Sub

        Public Function Base() As ClaseBase
            Return _Base
        End Function

        Friend ReadOnly Property AutoAcciones() As AutoAcciones
            Get
                Return _AutoAcciones
            End Get
        End Property

        Friend ReadOnly Property AutoAcciones(ByVal nombreMiembro As String) As AutoAccion
            Get
                Return _AutoAcciones.Item(nombreMiembro)
            End Get
        End Property

        Friend Function TengoPermiso(ByVal d As AddressOfAccion) As Boolean
            Return _AutoAcciones.TengoPermiso(d)
        End Function

        Friend Sub EjecutarAccion(ByVal d As AddressOfAccion)
            _AutoAcciones.Item(d).Ejecutar()
        End Sub

        ''' <summary>Se llama al final del constructor, con las acciones ya leídas.</summary>
        Public Overridable Sub PostConstructor()
        End Sub

        ''' <summary>El formulario (un UserControl con attBingoForm) que edita el elemento; Nothing si no tiene.</summary>
        Public Overridable Function FormPropiedades() As UserControl
            Return Nothing
        End Function

        ''' <summary>Abre el formulario de propiedades en un FrmBasico. Devuelve True si se aceptó.</summary>
        Public Function AbrePropiedades() As Boolean
            Dim frm As UserControl = FormPropiedades()
            If frm Is Nothing Then Return False
            Using frm
                Return FrmBasico.Abrir(frm, _Base)
            End Using
        End Function

        Private Function AbrirPropiedadesUI() As Boolean Implements IUIBase.AbrirPropiedades
            Return AbrePropiedades()
        End Function

        ''' <summary>Comprobación de las acciones del elemento; cada presentador añade las suyas.</summary>
        Public Overridable Sub Test()
            Dim frm As UserControl = FormPropiedades()
            If frm IsNot Nothing Then
                frm.Dispose()
            End If
        End Sub

        Private Sub EjecutarTests() Implements IUIBase.EjecutarTests
            Test()
        End Sub

        Private Shared _Portapapeles As ClaseBase

        ''' <summary>Copia el elemento para pegarlo en otra carpeta, aplicación o catálogo de esta sesión.</summary>
        Public Sub CopiarEnPortapapeles()
            _Portapapeles = _Base
        End Sub

        ''' <summary>El último elemento copiado, si no se ha eliminado después.</summary>
        Public Shared Function ElementoEnPortapapeles() As ClaseBase
            If _Portapapeles IsNot Nothing AndAlso _Portapapeles.HaSidoBorrado Then _Portapapeles = Nothing
            Return _Portapapeles
        End Function

        ''' <summary>La tecla Supr sobre el elemento: ejecuta su acción EliminaElemento si la tiene y está permitida.</summary>
        Friend Overridable Sub DeletePulsado()
            Dim a = _AutoAcciones.Items.FirstOrDefault(Function(x) x.Nombre = "EliminaElemento")
            If a IsNot Nothing AndAlso a.ConPermiso Then a.Ejecutar()
        End Sub

        ''' <summary>Pide el nombre de una carpeta recién creada; si se cancela, la carpeta se elimina.</summary>
        Public Shared Sub PreguntaNombreNuevaCarpeta(ByVal carpeta As ClaseBase)
            If carpeta Is Nothing Then Throw New ArgumentNullException("carpeta")
            Dim nombre As String = Box.InputBox("Nombre de la nueva carpeta:", carpeta.Nombre)
            If String.IsNullOrEmpty(nombre) Then
                carpeta.EliminaElemento()
            Else
                carpeta.Nombre = nombre
            End If
        End Sub
    End Class
End Namespace
