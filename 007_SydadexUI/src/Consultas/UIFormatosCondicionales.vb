Imports Sydadex.BI
Imports Sydadex.BI.Core
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.DatosPersistentes
Imports Sydadex.UI.Comun

Namespace Consultas
''' <summary>
''' Presentation for the conditional format collection.
''' </summary>
<AttMetaClase(TiposBase.FormatosCondicionales)>
Friend Class UIFormatosCondicionales
    Inherits UIBase 'Clase base de la que deben heredar las clase de presentación en el cliente

    Public Function FormatosCondicionales() As FormatosCondicionales
        Return CType(Base, FormatosCondicionales)
    End Function

#Region "Acciones"


    Public Sub New(ByVal miBase As FormatosCondicionales)

        MyBase.New(miBase)

    End Sub


#End Region


#Region "Acciones"

    ''' <summary>
    ''' The format is added to the collection before the dialog opens, so a cancelled dialog has to
    ''' remove it again.
    ''' </summary>
    <Accion("Nuevo formato condicional", 1)> Public Sub NuevoFormatoCondicional()

        Dim FC As FormatoCondicional = FormatosCondicionales.NuevoFormatoCondicional()

        'Mostramos las propiedades y si no se accede lo borramos
        If Not FC.UI.AbrirPropiedades() Then FC.EliminaElemento()

    End Sub

#End Region

End Class
End Namespace
