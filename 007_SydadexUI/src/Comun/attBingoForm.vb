Imports Sydadex.BI.Core

Namespace Comun
    ''' <summary>
    ''' Marca un UserControl como formulario de Bingo: FrmBasico lee de aquí el título corto (barra del
    ''' formulario), el texto de cabecera, el borde y los botones con que se muestra.
    ''' </summary>
    <AttributeUsage(AttributeTargets.Class)> _
    Public NotInheritable Class attBingoForm
        Inherits Attribute

        Public ReadOnly Property TipoBase As TiposBase
        Public ReadOnly Property TituloCorto As String
        Public ReadOnly Property Titulo As String
        Public ReadOnly Property EstiloBorde As FormBorderStyle
        Public ReadOnly Property Botones As MsgBoxStyle

        Public Sub New(ByVal tipoBase As TiposBase, ByVal tituloCorto As String, ByVal titulo As String, _
                       Optional ByVal estiloBorde As FormBorderStyle = FormBorderStyle.FixedDialog, _
                       Optional ByVal botones As MsgBoxStyle = MsgBoxStyle.OkCancel)
            _TipoBase = tipoBase
            _TituloCorto = tituloCorto
            _Titulo = titulo
            _EstiloBorde = estiloBorde
            _Botones = botones
        End Sub

        ''' <summary>Sólo los bordes Sizable y SizableToolWindow permiten cambiar el tamaño.</summary>
        Public ReadOnly Property TamanyoFijo As Boolean
            Get
                Return EstiloBorde <> FormBorderStyle.Sizable And EstiloBorde <> FormBorderStyle.SizableToolWindow
            End Get
        End Property
    End Class

    ''' <summary>Posiciones de las acciones de la barra de la aplicación (tecla de función de cada una).</summary>
    Public Enum Formularios
        F1 = 1
        F2
        F3
        F4
        F5
        F6
        F7
        F8
        F9
        F10
        F11
        F12
        F13
        F14
        F15
        F16
        F17
    End Enum

    ''' <summary>Forma del botón con que una acción se muestra en la barra: pulsador o conmutador.</summary>
    Public Enum Botones
        Boton
        Toggle
    End Enum
End Namespace
