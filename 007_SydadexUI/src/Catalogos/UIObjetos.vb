' Wraps a catalog's object collection for the user interface: it creates top-level folders and
' objects, pastes from the clipboard and opens the full user documentation. Object creation is
' hidden for cube catalogs, while folder creation stays available there.
Namespace Catalogos

    <BI.Core.AttMetaClase(BI.Core.TiposBase.Objetos)> _
    Friend Class UIObjetos
        Inherits Comun.UIBase

#Region "Constructores"

        Public Sub New(ByVal miBase As BI.Catalogos.Objetos)
            MyBase.New(miBase)
        End Sub

        Public Overrides Sub PostConstructor()
            ' Only NuevoObjeto is hidden for cubes; NuevaCarpeta and Pegar remain.
            If Objetos.Catalogo.EsCubo Then
                AutoAcciones.OcultarAccion(AddressOf NuevoObjeto)
            End If
        End Sub

#End Region

#Region "PropFuncDominio"

        Public Function Objetos() As BI.Catalogos.Objetos
            Return Base
        End Function

#End Region

#Region "Actions"

        <BI.Core.AccionAttribute("Nueva carpeta", 1), BI.Core.SoloDisenadoresAttribute()> _
       Public Sub NuevaCarpeta()
            NuevoObjeto(BI.Catalogos.TiposObjetos.ObjetoCarpeta)
        End Sub

        <BI.Core.AccionAttribute("Nuevo objeto", 2), BI.Core.SoloDisenadoresAttribute()> _
       Public Sub NuevoObjeto()
            NuevoObjeto(BI.Catalogos.TiposObjetos.ObjetoDimension)
        End Sub

        <BI.Core.AccionAttribute("Pegar", 3)> _
      Public Sub Pegar()
            Dim elemPapelera As BI.Core.ClaseBase = ElementoEnPortapapeles()
            ' A paste is accepted only if the clipboard holds a catalog object; otherwise a
            ' warning is shown.
            If ((elemPapelera IsNot Nothing) AndAlso (TypeOf elemPapelera Is BI.Catalogos.Objeto)) Then
                Objetos.Pegar(elemPapelera)
            Else
                Comun.Box.MensajeExclamativo("No existe ningún objeto copiado en el portapapeles")
            End If
        End Sub

        <BI.Core.AccionAttribute("Documentación de usuario", 4)> _
         Public Sub Documentacion()
            Dim site As BI.Documentation.DocumentationSite = New BI.Documentation.DocumentationSite(Objetos.Catalogo)
            ' CargarTodo loads the whole catalog, and the generated site is then opened at its
            ' index.html in the output folder.
            site.CargarTodo()
            site.Create()
            Dim url As IO.FileInfo = New IO.FileInfo(IO.Path.Combine(Framework.Reporting.Site.Output.FullName, "index.html"))
            System.Diagnostics.Process.Start(url.FullName)
        End Sub

#End Region

#Region "Auxliares"

        ''' <summary>
        ''' Folders are named through a prompt; any other new object is deleted if its properties
        ''' dialog returns False.
        ''' </summary>
        Private Sub NuevoObjeto(ByVal tipo As BI.Catalogos.TiposObjetos)
            Dim newObj As BI.Catalogos.Objeto = Objetos.NuevoObjeto(tipo)
            If newObj.EsCarpeta Then
                PreguntaNombreNuevaCarpeta(newObj)
            Else
                If Not newObj.UI.AbrirPropiedades Then
                    newObj.EliminaElemento()
                End If
            End If
        End Sub

#End Region

    End Class

End Namespace
