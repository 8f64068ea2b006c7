' Wraps a catalog object, either a folder or a regular object, for the user interface.
' PostConstructor hides actions according to whether the object is a folder and whether its
' catalog is a cube. The other actions then create child objects, delete, copy and paste through
' the clipboard, convert to an indicator, show values and open generated documentation. New
' children follow the same pattern as elsewhere: a folder is named through a prompt, and any other
' object is deleted if its properties dialog is not confirmed.
Namespace Catalogos

    <BI.Core.AttMetaClase(BI.Core.TiposBase.Objeto)> _
    Friend Class UIObjeto
        Inherits Comun.UIBase

#Region "Constructores"

        Public Sub New(ByVal miBase As BI.Catalogos.Objeto)
            MyBase.New(miBase)
        End Sub

        ''' <summary>
        ''' The conditions combine: a folder in a cube catalog loses ConvertirEnIndicador,
        ''' AbrirPropiedades, NuevoObjeto and VerValores, while a non-folder in a normal catalog
        ''' loses NuevaCarpeta and Pegar. ActualizarListaValores is hidden in every case.
        ''' </summary>
        Public Overrides Sub PostConstructor()
            AutoAcciones.EstablecerIcono(AddressOf AbrirPropiedades, BI.Repositorio.Repo.IcoPropiedades16)
            AutoAcciones.EstablecerIcono(AddressOf EliminaElemento, BI.Repositorio.Repo.IcoEliminar16)
            If Not Objeto.EsCarpeta Then
                AutoAcciones.OcultarAccion(AddressOf NuevaCarpeta)
            End If
            If Objeto.EsCarpeta Then
                AutoAcciones.OcultarAccion(AddressOf ConvertirEnIndicador)
            End If
            If Objeto.Catalogo.EsCubo Then
                AutoAcciones.OcultarAccion(AddressOf AbrirPropiedades)
                AutoAcciones.OcultarAccion(AddressOf NuevoObjeto)
                AutoAcciones.OcultarAccion(AddressOf ConvertirEnIndicador)
            End If
            If Objeto.EsCarpeta Then
                AutoAcciones.OcultarAccion(AddressOf VerValores)
            Else
                AutoAcciones.OcultarAccion(AddressOf Pegar)
            End If
            AutoAcciones.OcultarAccion(AddressOf ActualizarListaValores)
        End Sub

#End Region

#Region "PropFuncDominio"

        Public Function Objeto() As BI.Catalogos.Objeto
            Return Base
        End Function

        Public Overrides Function FormPropiedades() As System.Windows.Forms.UserControl
            ' Non-folder objects get FrmObjeto; folders get TabCarpetaObjeto when the repository
            ' hides user management, and FrmCarpetaObjeto otherwise.
            If Objeto.TipoObjeto <> BI.Catalogos.TiposObjetos.ObjetoCarpeta Then
                Return New FrmObjeto(Objeto)
            Else
                If Objeto.Repo.OcultarGestionUsuarios Then
                    Return New TabCarpetaObjeto(Objeto)
                End If
                Return New FrmCarpetaObjeto(Objeto)
            End If
        End Function

        ''' <summary>
        ''' Returns the UI wrapper of this object's child collection.
        ''' </summary>
        Public Function UIObjetos() As UIObjetos
            Return Objeto.Objetos.UI
        End Function

#End Region

#Region "Actions"

        <BI.Core.AccionAttribute("Propiedades", 1), BI.Core.SoloDisenadoresAttribute()> _
   Public Sub AbrirPropiedades()
            AbrePropiedades()
        End Sub

        <BI.Core.AccionAttribute("Nueva carpeta", 3), BI.Core.SoloDisenadoresAttribute()> _
       Public Sub NuevaCarpeta()
            NuevoObjeto(BI.Catalogos.TiposObjetos.ObjetoCarpeta)
        End Sub

        <BI.Core.AccionAttribute("Nuevo objeto", 4), BI.Core.SoloDisenadoresAttribute()> _
       Public Sub NuevoObjeto()
            NuevoObjeto(BI.Catalogos.TiposObjetos.ObjetoDimension)
        End Sub

        <BI.Core.AccionAttribute("Actualizar lista de valores", 10)> _
       Public Sub ActualizarListaValores()
            ' Only a message that is not purely informational is shown, so a successful refresh
            ' stays silent.
            Dim msg As Framework.General.SydadexMensaje = Objeto.ActualizarLOV
            If Not msg.EsInfo Then
                Comun.Box.Mensaje(msg)
            End If
        End Sub

        ''' <summary>
        ''' Shared by NuevaCarpeta and NuevoObjeto; the new object is created under this object
        ''' before the user confirms it, so a rejected properties dialog deletes it again.
        ''' </summary>
        Private Sub NuevoObjeto(ByVal tipo As BI.Catalogos.TiposObjetos)
            Dim newObj As BI.Catalogos.Objeto = Objeto.NuevoObjeto(tipo)
            If newObj.EsCarpeta Then
                PreguntaNombreNuevaCarpeta(newObj)
            Else
                If Not newObj.UI.AbrirPropiedades Then
                    newObj.EliminaElemento()
                End If
            End If
        End Sub

        <BI.Core.AccionAttribute("Convertir en indicador", 7), BI.Core.SoloDisenadoresAttribute()> _
        Public Sub ConvertirEnIndicador()
            ' Only a dimension is converted; an object that is already an indicator, and any other
            ' type, gets a warning instead.
            If Objeto.EsIndicador Then
                Comun.Box.MensajeExclamativo("Este objeto ya es un indicador.")
            Else
                If Objeto.EsDimension Then
                    Objeto.ConvertirEnIndicador()
                Else
                    Comun.Box.MensajeExclamativo("No es posible convertir automáticamente este objeto en un indicador.")
                End If
            End If
        End Sub

        <BI.Core.AccionAttribute("Ver valores", 8), BI.Core.SoloDisenadoresAttribute()> _
       Public Sub VerValores()
            ' The form is switched to its values view before it is shown, and it is disposed when
            ' Abrir returns.
            Using fr As FrmObjeto = New FrmObjeto(Objeto)
                fr.VerValores()
                Comun.FrmBasico.Abrir(fr, Base)
            End Using
        End Sub

        <BI.Core.AccionAttribute("Copiar", 9)> _
        Public Sub Copiar()
            ' A clipboard failure is shown to the user as a critical message instead of being
            ' thrown to the caller.
            Try
                CopiarEnPortapapeles()
            Catch ex As Exception
                Comun.Box.MensajeCritico("Ha ocurrido un problema al copiar el objeto en el portapapeles.", ex)
            End Try
        End Sub

        <BI.Core.AccionAttribute("Pegar", 10)> _
        Public Sub Pegar()
            Dim elemPapelera As BI.Core.ClaseBase = ElementoEnPortapapeles()
            ' Pasting needs a catalog object on the clipboard; an empty clipboard or any other
            ' element type shows a warning.
            If ((elemPapelera IsNot Nothing) AndAlso (TypeOf elemPapelera Is BI.Catalogos.Objeto)) Then
                Objeto.Pegar(elemPapelera)
            Else
                Comun.Box.MensajeExclamativo("No existe ningún objeto copiado en el portapapeles")
            End If
        End Sub

        <BI.Core.AccionAttribute("Eliminar", 12), BI.Core.SoloDisenadoresAttribute()> _
        Public Overloads Sub EliminaElemento()
            ' Only folders ask for confirmation, because their contents are deleted with them;
            ' other objects are deleted at once.
            If Objeto.EsCarpeta Then
                If Comun.Box.Question(String.Format("¿Está seguro que desea eliminar la carpeta '{0}' y todo su contenido?", Objeto.Nombre)) Then
                    Base.EliminaElemento()
                End If
            Else
                Base.EliminaElemento()
            End If
        End Sub

        <BI.Core.AccionAttribute("Documentación objeto", 20)> _
        Public Sub Documentacion()
            ' Builds the documentation site of this object's catalog, loads only this element and
            ' generates it before opening the page.
            Dim site As BI.Documentation.DocumentationSite = New BI.Documentation.DocumentationSite(Objeto.Catalogo)
            site.Cargar(MyBase.Base)
            site.Create()
            ' The element's DirectoryUrl uses forward slashes, which are turned into backslashes
            ' before being joined with the output folder and DocFileName.
            Dim url As IO.FileInfo = New IO.FileInfo(IO.Path.Combine(Framework.Reporting.Site.Output.FullName, MyBase.Base.DirectoryUrl.Replace("/", "\"), MyBase.Base.DocFileName))
            System.Diagnostics.Process.Start(url.FullName)
        End Sub

        ''' <summary>
        ''' The Delete key goes through the same folder confirmation as the "Eliminar" action.
        ''' </summary>
        Friend Overrides Sub DeletePulsado()
            EliminaElemento()
        End Sub

#End Region

    End Class

End Namespace
