Imports System

Namespace General

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class RecTareas

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Sydadex.Framework.RecTareas", GetType(RecTareas).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  A localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend Shared ReadOnly Property sydadex_plano() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("sydadex_plano", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  A localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property EnEjecucion() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("EnEjecucion", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  A localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property EnEspera() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("EnEspera", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  A localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Finalizado() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Finalizado", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  A localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Interrumpido() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Interrumpido", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Class
End Namespace
