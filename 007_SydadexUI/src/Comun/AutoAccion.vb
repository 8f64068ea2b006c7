Imports System.Reflection
Imports Sydadex.BI.Core

Namespace Comun
    ''' <summary>
    ''' Una acción: un método público sin argumentos (o una propiedad Boolean, que se muestra marcada)
    ''' con <see cref="AccionAttribute"/>. Sus demás atributos deciden dónde se muestra y quién la ve.
    ''' </summary>
    Friend Class AutoAccion

        Private ReadOnly Acciones As AutoAcciones
        Private ReadOnly Miembro As MemberInfo
        Private ReadOnly Att As AccionAttribute

        Public Property Icono16 As Bitmap
        Public Property Icono32 As Bitmap
        Public Property ShortcutKeyDisplayString As String
        ''' <summary>Para la acción Ejecutar de un complemento: su nombre e icono sustituyen a los de la acción.</summary>
        Public Property NombreComplemento As String
        Public Property IconoComplemento As Bitmap

        Friend Sub New(ByVal misAcciones As AutoAcciones, ByVal miMiembro As MemberInfo)
            Acciones = misAcciones
            Miembro = miMiembro
            Att = CType(miMiembro.GetCustomAttributes(GetType(AccionAttribute), False)(0), AccionAttribute)
            If TypeOf miMiembro Is MethodInfo Then
                If CType(miMiembro, MethodInfo).GetParameters.Length <> 0 Then Throw New NotSupportedException(miMiembro.Name)
            ElseIf TypeOf miMiembro Is PropertyInfo Then
                If CType(miMiembro, PropertyInfo).PropertyType IsNot GetType(Boolean) Then Throw New NotSupportedException(miMiembro.Name)
            Else
                Throw New NotSupportedException(miMiembro.Name)
            End If
        End Sub

        Private Function Tiene(ByVal t As Type) As Boolean
            Return Miembro.IsDefined(t, False)
        End Function

        Public Function Nombre() As String
            Return Miembro.Name
        End Function

        Public Function Posicion() As Integer
            Return Att.Posicion
        End Function

        Public Function DescripcionAccion() As String
            If NombreComplemento IsNot Nothing Then Return NombreComplemento
            Return Att.Descripcion
        End Function

        Public Function EsSeparador() As Boolean
            Return Att.EsSeparador
        End Function

        ''' <summary>El grupo de la barra: el de un MenuAttribute o, si no lleva ninguno, el del AccionAttribute.</summary>
        Public Function GrupoMenu() As String
            Dim m = Miembro.GetCustomAttributes(GetType(MenuAttribute), False)
            If m.Length > 0 Then Return CType(m(0), MenuAttribute).Group
            Return Att.GrupoMenu
        End Function

        Public Function SiempreOculto() As Boolean
            Return Tiene(GetType(SiempreOcultoAttribute))
        End Function

        Public Function EsAccionBasica() As Boolean
            Return Tiene(GetType(AccionBasicaAttribute))
        End Function

        ''' <summary>Las acciones agrupadas en la barra (Archivo, Imprimir...) no van al menú contextual.</summary>
        Public Function EstaEnMenuContextual() As Boolean
            Return Not Miembro.IsDefined(GetType(MenuAttribute), False)
        End Function

        ''' <summary>Un separador no se muestra como elemento propio.</summary>
        Public Function EsMenuVacio() As Boolean
            Return Att.EsSeparador OrElse String.IsNullOrEmpty(Att.Descripcion)
        End Function

        Public Function Boton() As BotonAttribute
            Dim b = Miembro.GetCustomAttributes(GetType(BotonAttribute), False)
            If b.Length > 0 Then Return CType(b(0), BotonAttribute)
            Return Nothing
        End Function

        ''' <summary>
        ''' El usuario conectado puede ver la acción según los atributos del miembro y el estado de la solución:
        ''' la del elemento de las acciones o, si no tienen elemento (las de una visión), la que abre el escritorio.
        ''' Sin solución abierta (trabajo local, sin servidor) quedan las que no piden nada de ella.
        ''' </summary>
        Public Function ConPermiso(Optional ByVal solucion As Sydadex.BI.Repositorio.Repo = Nothing) As Boolean
            Dim r As Sydadex.BI.Repositorio.Repo = If(Acciones.Repo, solucion)
            If r Is Nothing Then
                Return Not (Tiene(GetType(SoloModoConectado)) Or Tiene(GetType(SoloServidorAttribute)) Or Tiene(GetType(SoloAdministradoresAttribute)) _
                    Or Tiene(GetType(SoloDisenadoresAttribute)) Or Tiene(GetType(SoloPropietarioAttribute)) _
                    Or Tiene(GetType(BetaAttribute)) Or Tiene(GetType(GrupoBetaAttribute)))
            End If
            If Tiene(GetType(SoloServidorAttribute)) AndAlso r.EsLocal Then Return False
            If Tiene(GetType(SoloAdministradoresAttribute)) AndAlso Not r.SoyAdministrador Then Return False
            If Tiene(GetType(SoloDisenadoresAttribute)) AndAlso Not r.SoyDisenador Then Return False
            If Tiene(GetType(SoloLocalYAdmins)) AndAlso Not (r.EsLocal OrElse r.SoyAdministrador) Then Return False
            If Tiene(GetType(SoloPropietarioAttribute)) AndAlso Acciones.Base IsNot Nothing AndAlso Not Acciones.Base.SoyPropietario Then Return False
            If Tiene(GetType(SoloModoMultiAplicacion)) AndAlso r.ModoSimplificado Then Return False
            If (Tiene(GetType(BetaAttribute)) Or Tiene(GetType(GrupoBetaAttribute))) AndAlso Not r.ActivarBeta Then Return False
            If r.EsExcel Then
                If Tiene(GetType(SoloDesktop)) Then Return False
                If Not Tiene(GetType(ExcelVisibleAttribute)) Then Return False
            End If
            Return True
        End Function

        ''' <summary>Valor de una acción que es una propiedad Boolean; False para los métodos.</summary>
        Public Property Checked() As Boolean
            Get
                If TypeOf Miembro Is PropertyInfo Then Return CBool(CType(Miembro, PropertyInfo).GetValue(Acciones.Instancia, Nothing))
                Return False
            End Get
            Set(ByVal value As Boolean)
                If TypeOf Miembro Is PropertyInfo Then CType(Miembro, PropertyInfo).SetValue(Acciones.Instancia, value, Nothing)
            End Set
        End Property

        ''' <summary>Ejecuta el método, o cambia el valor de la propiedad. Los errores se muestran al usuario.</summary>
        Public Sub Ejecutar()
            Try
                If TypeOf Miembro Is PropertyInfo Then
                    Checked = Not Checked
                Else
                    CType(Miembro, MethodInfo).Invoke(Acciones.Instancia, Nothing)
                End If
            Catch ex As TargetInvocationException
                FrmExcepcion.Mostrar(Acciones.Repo, If(ex.InnerException, ex))
            Catch ex As Exception
                FrmExcepcion.Mostrar(Acciones.Repo, ex)
            End Try
        End Sub

        ''' <summary>El elemento de menú de la acción: un separador o un elemento que la ejecuta al pulsarlo.</summary>
        Public Function NuevoMenuItem() As ToolStripItem
            If Att.EsSeparador Then Return New ToolStripSeparator
            Dim mi As New ToolStripMenuItem(DescripcionAccion(), If(IconoComplemento, Icono16))
            mi.ShortcutKeyDisplayString = ShortcutKeyDisplayString
            mi.Checked = Checked
            AddHandler mi.Click, Sub() Ejecutar()
            Return mi
        End Function

        Public Overrides Function ToString() As String
            Return DescripcionAccion()
        End Function
    End Class
End Namespace
