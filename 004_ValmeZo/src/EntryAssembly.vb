Imports System.IO
Imports System.Reflection

''' <summary>
''' The program that runs: its assembly, file, version and the Sydadex product it names with
''' AssemblySydadexProduct. Under a test runner, which has no entry assembly, the calling one
''' stands in.
''' </summary>
Public MustInherit Class EntryAssembly
    Implements IStatic

    Private Sub New()
    End Sub

    Public Shared ReadOnly Property Assembly As Assembly = If(Reflection.Assembly.GetEntryAssembly, Reflection.Assembly.GetExecutingAssembly)

    Public Shared ReadOnly Property File As FileInfo
        Get
            Return New FileInfo(Assembly.Location)
        End Get
    End Property

    Public Shared ReadOnly Property Directory As DirectoryInfo
        Get
            Return File.Directory
        End Get
    End Property

    Public Shared ReadOnly Property AssemblyVersion As Version
        Get
            Return Assembly.Version
        End Get
    End Property

    Public Shared ReadOnly Property CurrentVersion As Version
        Get
            Return AssemblyVersion
        End Get
    End Property

    Public Shared ReadOnly Property VersionDisplayString As String
        Get
            Return CurrentVersion.DisplayString
        End Get
    End Property

    ''' <summary>
    ''' A development build is one whose version says so (see ExtensionesDeVersion.IsDevelopment).
    ''' </summary>
    Public Shared ReadOnly Property IsDevelopment As Boolean
        Get
            Return CurrentVersion.IsDevelopment
        End Get
    End Property

    ''' <summary>
    ''' None when the program names no product.
    ''' </summary>
    Public Shared ReadOnly Property Product As SydadexProducts
        Get
            Dim attribute = Assembly.GetCustomAttribute(Of AssemblySydadexProductAttribute)
            Return If(attribute Is Nothing, SydadexProducts.None, attribute.Product)
        End Get
    End Property
End Class
