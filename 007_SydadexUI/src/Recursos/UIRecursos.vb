Imports Sydadex.BI.Core
Imports Sydadex.BI.Recursos
Imports Sydadex.UI.Comun

Namespace Recursos
    ''' <summary>Presentador de los recursos de la solución (tecnologías y plantillas globales).</summary>
    <AttMetaClase(TiposBase.Recursos)> _
    Friend Class UIRecursos
        Inherits UIBase
        Public Sub New(ByVal miBase As BI.Recursos.Recursos)
            MyBase.New(miBase)
        End Sub
    End Class

    <AttMetaClase(TiposBase.Tecnologias)> _
    Friend Class UITecnologias
        Inherits UIBase

        Public Sub New(ByVal miBase As Tecnologias)
            MyBase.New(miBase)
        End Sub

        Public Function Tecnologias() As Tecnologias
            ' The constructor only accepts a Tecnologias, so this cast of Base() is expected to
            ' hold.
            Return CType(Base(), Tecnologias)
        End Function

        Public Sub AdministrarTecnologias()
            ' The Using block disposes the form once AbrirAdministrador returns. The collection's
            ' repository is passed in along with the form.
            Using frm As New FrmAdminTecnologias(Tecnologias)
                FrmBasico.AbrirAdministrador(frm, Tecnologias.Repo)
            End Using
        End Sub

        ''' <summary>La tecnología nueva se elimina si no se aceptan sus propiedades.</summary>
        <Accion("Nueva tecnología", 2), SoloDisenadores()> _
        Public Sub NuevaTecnologia()
            ' The technology is created before its dialog opens. If the dialog is not accepted, it
            ' is deleted, so cancelling leaves no half-defined element behind.
            Dim t = Tecnologias.NuevaTecnologia
            ' EliminaElemento here belongs to the element, not to UITecnologia, so the user is not
            ' asked to confirm the removal.
            If Not t.UI.AbrirPropiedades Then t.EliminaElemento()
        End Sub
    End Class

    <AttMetaClase(TiposBase.Tecnologia)> _
    Friend Class UITecnologia
        Inherits UIBase

        Public Sub New(ByVal miBase As Tecnologia)
            MyBase.New(miBase)
        End Sub

        Public Function Tecnologia() As Tecnologia
            Return CType(Base(), Tecnologia)
        End Function

        Public Overrides Function FormPropiedades() As UserControl
            ' Shows FrmTecnologia as the properties content for this technology.
            Return New FrmTecnologia(Tecnologia)
        End Function

        <Accion("Propiedades", 1), SoloDisenadores()> _
        Public Sub AbrirPropiedades()
            AbrePropiedades()
        End Sub

        <Accion("Eliminar", 3), SoloDisenadores()> _
        Public Sub EliminaElemento()
            ' The technology is deleted only if the user answers yes; its name is included in the
            ' question.
            If Box.Question("¿Eliminar la tecnología " & Tecnologia.Nombre & "?") Then Tecnologia.EliminaElemento()
        End Sub
    End Class

    <AttMetaClase(TiposBase.Servidores)> _
    Friend Class UIServidores
        Inherits UIBase

        Public Sub New(ByVal miBase As Servidores)
            MyBase.New(miBase)
        End Sub

        Public Function Servidores() As Servidores
            Return CType(Base(), Servidores)
        End Function

        ''' <summary>La conexión nueva se elimina si no se aceptan sus propiedades.</summary>
        <Accion("Nueva conexión", 2), SoloDisenadores()> _
        Public Sub NuevoServidor()
            Dim s = Servidores.NuevoServidor
            ' A new connection goes through the dialog that demands a passing connection test. If
            ' the dialog is not accepted, the connection is removed without asking the user to
            ' confirm.
            If Not UIServidor.AbrirPropiedadesYTestconexion(s) Then s.EliminaElemento()
        End Sub
    End Class

    <AttMetaClase(TiposBase.Servidor)> _
    Friend Class UIServidor
        Inherits UIBase

        Public Sub New(ByVal miBase As Servidor)
            MyBase.New(miBase)
        End Sub

        Public Function Servidor() As Servidor
            Return CType(Base(), Servidor)
        End Function

        Public Overrides Function FormPropiedades() As UserControl
            ' Passes False, unlike AbrirPropiedadesYTestconexion, which passes True to demand a
            ' passing test. So the ordinary properties dialog does not require the test.
            Return New FrmServidor(Servidor, False)
        End Function

        <Accion("Propiedades", 1), SoloDisenadores()> _
        Public Sub AbrirPropiedades()
            AbrePropiedades()
        End Sub

        ''' <summary>Las propiedades de la conexión, exigiendo que la prueba de conexión pase.</summary>
        Public Sub PropiedadesConexion()
            ' The result is ignored here: the server stays even if the dialog is not accepted,
            ' unlike in NuevoServidor.
            AbrirPropiedadesYTestconexion(Servidor)
        End Sub

        ''' <summary>
        ''' Shared, so it works on any Servidor. UIServidores uses it this way on a connection it
        ''' has just created. It returns FrmBasico.Abrir's result, which NuevoServidor reads as
        ''' accepted or not.
        ''' </summary>
        Public Shared Function AbrirPropiedadesYTestconexion(ByVal s As Servidor) As Boolean
            Using frm As New FrmServidor(s, True)
                ' Returning from inside the Using block still disposes the form after Abrir
                ' returns.
                Return FrmBasico.Abrir(frm, s)
            End Using
        End Function

        <Accion("Eliminar", 3), SoloDisenadores()> _
        Public Sub EliminaElemento()
            If Box.Question("¿Eliminar la conexión " & Servidor.Nombre & "?") Then Servidor.EliminaElemento()
        End Sub
    End Class

    ''' <summary>Las carpetas y plantillas nuevas de la colección de plantillas y de cada carpeta.</summary>
    Friend MustInherit Class UIContenedorPlantillas
        Inherits UIBase

        ''' <summary>
        ''' Subclasses only supply the target for new items: the Plantillas collection itself, or a
        ''' single template.
        ''' </summary>
        Protected Sub New(ByVal miBase As ClaseBase)
            MyBase.New(miBase)
        End Sub

        Protected MustOverride Function NuevaCarpetaEn() As Plantilla
        Protected MustOverride Function NuevaPlantillaEn(ByVal tipo As BI.Aplicaciones.TiposPresentacion) As Plantilla

        ''' <summary>Los iconos "Transformar" de los tipos de panel que tienen uno (tabla, gráfico, medidor, árbol, formulario).</summary>
        Protected Sub EstablecerIconos()
            ' Five of the eight creation actions get an icon here; the folder, image and web
            ' actions get none.
            AutoAcciones.EstablecerIcono(AddressOf NuevaPlantillaTabla, Analysis.recAplicacion.TransformarTabla16)
            AutoAcciones.EstablecerIcono(AddressOf NuevaPlantillaGrafico, Analysis.recAplicacion.TransformarColumnas16)
            AutoAcciones.EstablecerIcono(AddressOf NuevaPlantillaMedidor, Analysis.recAplicacion.TransformarVelocimetro16)
            AutoAcciones.EstablecerIcono(AddressOf NuevaPlantillaArbol, Analysis.recAplicacion.TransformarArbol16)
            AutoAcciones.EstablecerIcono(AddressOf NuevaPlantillaFormulario, Analysis.recAplicacion.TransformarFormulario16)
        End Sub

        ''' <summary>La plantilla nueva se elimina si no se aceptan sus propiedades.</summary>
        Friend Shared Sub AbrirNuevaPlantilla(ByVal p As Plantilla)
            ' EliminaElemento is called on the template element itself, so a rejected new template
            ' is removed without a confirmation question.
            If Not p.UI.AbrirPropiedades Then p.EliminaElemento()
        End Sub

        <Accion("Nueva carpeta", 2)> Public Sub NuevaCarpeta()
            ' NuevaCarpetaEn runs first, so the folder already exists when it is passed to
            ' PreguntaNombreNuevaCarpeta.
            PreguntaNombreNuevaCarpeta(NuevaCarpetaEn)
        End Sub
        <Accion("Nueva plantilla de tabla", "Nueva plantilla", 2)> Public Sub NuevaPlantillaTabla()
            AbrirNuevaPlantilla(NuevaPlantillaEn(BI.Aplicaciones.TiposPresentacion.Tabla))
        End Sub
        <Accion("Nueva plantilla de gráfico", "Nueva plantilla", 2)> Public Sub NuevaPlantillaGrafico()
            AbrirNuevaPlantilla(NuevaPlantillaEn(BI.Aplicaciones.TiposPresentacion.Grafico))
        End Sub
        <Accion("Nueva plantilla de medidor", "Nueva plantilla", 2)> Public Sub NuevaPlantillaMedidor()
            Dim p = NuevaPlantillaEn(BI.Aplicaciones.TiposPresentacion.Medidor)
            ' The gauge defaults are applied before the dialog opens, so the dialog shows them.
            ' The cast throws InvalidCastException if VinculadorPropiedades does not return a
            ' PropiedadesMedidor for this type.
            CType(CType(p.UI, UIPlantilla).PropiedadesPanelBase, PropiedadesGraficos.PropiedadesMedidor).AplicarPredeterminado()
            AbrirNuevaPlantilla(p)
        End Sub
        <Accion("Nueva plantilla de imagen", "Nueva plantilla", 2)> Public Sub NuevaPlantillaImagen()
            Dim p = NuevaPlantillaEn(BI.Aplicaciones.TiposPresentacion.Imagen)
            ' Same as the gauge: the image defaults are applied before the dialog, and the cast
            ' requires a PropiedadesImagen.
            CType(CType(p.UI, UIPlantilla).PropiedadesPanelBase, PropiedadesGraficos.PropiedadesImagen).AplicarPredeterminado()
            AbrirNuevaPlantilla(p)
        End Sub
        <Accion("Nueva plantilla de árbol", "Nueva plantilla", 2)> Public Sub NuevaPlantillaArbol()
            AbrirNuevaPlantilla(NuevaPlantillaEn(BI.Aplicaciones.TiposPresentacion.Arbol))
        End Sub
        <Accion("Nueva plantilla de formulario", "Nueva plantilla", 2)> Public Sub NuevaPlantillaFormulario()
            AbrirNuevaPlantilla(NuevaPlantillaEn(BI.Aplicaciones.TiposPresentacion.Formulario))
        End Sub
        <Accion("Nueva plantilla web", "Nueva plantilla", 2)> Public Sub NuevaPlantillaWeb()
            AbrirNuevaPlantilla(NuevaPlantillaEn(BI.Aplicaciones.TiposPresentacion.Web))
        End Sub
    End Class

    <AttMetaClase(TiposBase.Plantillas)> _
    Friend Class UIPlantillas
        Inherits UIContenedorPlantillas
        Public Sub New(ByVal miBase As Plantillas)
            MyBase.New(miBase)
        End Sub

        Public Function Plantillas() As Plantillas
            Return CType(Base(), Plantillas)
        End Function

        Public Overrides Sub PostConstructor()
            ' The collection root always offers the creation actions, so only their icons are set.
            EstablecerIconos()
        End Sub

        Protected Overrides Function NuevaCarpetaEn() As Plantilla
            Return Plantillas.NuevaCarpeta
        End Function

        Protected Overrides Function NuevaPlantillaEn(ByVal tipo As BI.Aplicaciones.TiposPresentacion) As Plantilla
            Return Plantillas.NuevaPlantilla(tipo)
        End Function
    End Class

    <AttMetaClase(TiposBase.Plantilla)> _
    Friend Class UIPlantilla
        Inherits UIContenedorPlantillas

        Public Sub New(ByVal miBase As Plantilla)
            MyBase.New(miBase)
        End Sub

        Public Function Plantilla() As Plantilla
            Return CType(Base(), Plantilla)
        End Function

        ''' <summary>Sólo una carpeta recibe carpetas y plantillas nuevas.</summary>
        Public Overrides Sub PostConstructor()
            ' For a template that is not a folder, all eight creation actions are hidden. This
            ' array has to list every Accion member of UIContenedorPlantillas, or a new action
            ' would show on plain templates.
            If Plantilla.EsCarpeta Then
                EstablecerIconos()
            Else
                For Each a In New AddressOfAccion() {AddressOf NuevaCarpeta, AddressOf NuevaPlantillaTabla, AddressOf NuevaPlantillaGrafico, AddressOf NuevaPlantillaMedidor, AddressOf NuevaPlantillaImagen, AddressOf NuevaPlantillaArbol, AddressOf NuevaPlantillaFormulario, AddressOf NuevaPlantillaWeb}
                    AutoAcciones.OcultarAccion(a)
                Next
            End If
        End Sub

        ''' <summary>El formato de la plantilla según su tipo de presentación (Object: FrmPlantilla llama a los miembros del tipo concreto).</summary>
        Public Function PropiedadesPanelBase() As Object
            ' A new object is built on every call from the template's presentation type and its
            ' Propiedades bag; no instance is kept here.
            Return PropiedadesGraficos.VinculadorPropiedades.CreaPropiedadesPanelBase(Plantilla.TipoPresentacion, Plantilla.Propiedades)
        End Function

        Public Overrides Function FormPropiedades() As UserControl
            Return New FrmPlantilla(Plantilla)
        End Function

        <Accion("Propiedades", 1)> _
        Public Sub AbrirPropiedades()
            AbrePropiedades()
        End Sub

        <Accion("Eliminar", 3)> _
        Public Sub EliminaElemento()
            ' The template is deleted only if the user answers yes.
            If Box.Question("¿Eliminar la plantilla " & Plantilla.Nombre & "?") Then Plantilla.EliminaElemento()
        End Sub

        Protected Overrides Function NuevaCarpetaEn() As Plantilla
            ' The new folder goes inside this template; PostConstructor shows this action only on
            ' folders.
            Return Plantilla.NuevaCarpeta
        End Function

        Protected Overrides Function NuevaPlantillaEn(ByVal tipo As BI.Aplicaciones.TiposPresentacion) As Plantilla
            Return Plantilla.NuevaPlantilla(tipo)
        End Function
    End Class

    <AttMetaClase(TiposBase.Propiedad)> _
    Friend Class UIPropiedad
        Inherits UIBase
        Public Sub New(ByVal miBase As Propiedad)
            MyBase.New(miBase)
        End Sub
    End Class
End Namespace
