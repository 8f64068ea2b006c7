Option Strict On
Option Explicit On


'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Public Class LiteralesFramework
    
    Private Shared resourceMan As Global.System.Resources.ResourceManager
    
    Private Shared resourceCulture As Global.System.Globalization.CultureInfo
    
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Friend Sub New()
        MyBase.New
    End Sub
    
    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("LanneRex.LiteralesFramework", GetType(LiteralesFramework).Assembly)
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
    Public Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set
            resourceCulture = value
        End Set
    End Property
    
    Public Shared ReadOnly Property ConsolaErrorMensajeInicializarNombreComando() As String
        Get
            Return ResourceManager.GetString("ConsolaErrorMensajeInicializarNombreComando", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ConsolaErrorParametroNoReconocido() As String
        Get
            Return ResourceManager.GetString("ConsolaErrorParametroNoReconocido", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ConsolaErrorParametroRepetido() As String
        Get
            Return ResourceManager.GetString("ConsolaErrorParametroRepetido", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ConsolaPreguntaSN() As String
        Get
            Return ResourceManager.GetString("ConsolaPreguntaSN", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileSystemMensajeErrorLeyendoFichero() As String
        Get
            Return ResourceManager.GetString("FileSystemMensajeErrorLeyendoFichero", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileSystemPreguntaConfirmarEliminarFichero() As String
        Get
            Return ResourceManager.GetString("FileSystemPreguntaConfirmarEliminarFichero", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property TextoConcatFicherosMensajeErrorLeyendoFichero() As String
        Get
            Return ResourceManager.GetString("TextoConcatFicherosMensajeErrorLeyendoFichero", resourceCulture)
        End Get
    End Property
End Class
