Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

''' <summary>
''' Extensiones para objetos tipo <see cref="System.Reflection.Assembly"/>.
''' </summary>
<HideModuleName()>
Public Module ExtensionesDeAssembly
    ''' <summary>
    ''' Indica la compañía asociada al ensamblado.
    ''' </summary>
    ''' <param name="assembly">Ensamblado.</param>
    <Extension>
    Public Function Company(assembly As System.Reflection.Assembly) As String
        ' Nothing when the assembly lacks the attribute; Description and AssemblyProduct follow
        ' the same rule.
        Return assembly.CustomAttribute(Of System.Reflection.AssemblyCompanyAttribute)?.Company
    End Function
    ''' <summary>
    ''' Devuelve la descripción del ensamblado.
    ''' </summary>
    ''' <param name="assembly">Ensamblado.</param>
    <Extension>
    Public Function Description(assembly As System.Reflection.Assembly) As String
        Return assembly.CustomAttribute(Of System.Reflection.AssemblyDescriptionAttribute)?.Description
    End Function
    ''' <summary>
    ''' Devuelve el nombre del programa.
    ''' </summary>
    ''' <param name="assembly">Ensamblado.</param>
    <Extension>
    Public Function AssemblyProduct(assembly As System.Reflection.Assembly) As String
        Return assembly.CustomAttribute(Of System.Reflection.AssemblyProductAttribute)?.Product
    End Function
    ''' <summary>
    ''' Devuelve la versión del ensamblado.
    ''' </summary>
    ''' <param name="assembly">Ensamblado.</param>
    <Extension>
    Public Function Version(assembly As System.Reflection.Assembly) As Version
        Return assembly.GetName.Version
    End Function
    ''' <summary>
    ''' Obtiene el color principal del ensamblado.
    ''' </summary>
    ''' <param name="assembly">Ensamblado.</param>
    <Extension>
    Public Function MainColor(assembly As System.Reflection.Assembly) As NamedColor
        Dim attr = assembly.CustomAttribute(Of AssemblyColorAttribute)
        If attr Is Nothing Then
            ' Fallback colour for assemblies without AssemblyColorAttribute.
            Return New NamedColor("#FFD24726")
        Else
            Return attr.Color
        End If
    End Function
    ''' <summary>
    ''' Devuelve el color de tema.
    ''' </summary>
    ''' <param name="assembly">Ensamblado.</param>
    <Extension>
    Public Function ThemeColor(assembly As System.Reflection.Assembly) As NamedColor
        ' There is no fallback here, unlike MainColor, so the assembly must carry
        ' ThemeColorAttribute.
        Return assembly.CustomAttribute(Of ThemeColorAttribute).Color
    End Function
    ''' <summary>
    ''' Obtiene el producto Sydadex asociado al ensamblado.
    ''' </summary>
    ''' <param name="assembly">Ensamblado.</param>
    <Extension>
    Public Function Product(assembly As System.Reflection.Assembly) As SydadexProducts
        Dim attr = assembly.CustomAttribute(Of AssemblySydadexProductAttribute)
        ' Or does not short-circuit, so IsSydadexAware runs even when the attribute is missing.
        ' Both must hold for a product other than None.
        If attr Is Nothing Or Not assembly.IsSydadexAware Then
            Return SydadexProducts.None
        Else
            Return attr.Product
        End If
    End Function
    ''' <summary>
    ''' Devuelve el tamaño del ensamblado.
    ''' </summary>
    ''' <param name="assembly">Ensamblado.</param>
    <Extension>
    Public Function Length(assembly As System.Reflection.Assembly) As Long
        ' Reading Location on a dynamic assembly is not supported, so this is checked first.
        If Not assembly.IsDynamic Then
            Dim f As String = assembly.Location
            ' Assemblies loaded from bytes have an empty Location; 0 here means no file, not an
            ' empty one.
            If Not f.IsNullOrEmpty Then
                Return f.ToFileInfo.Length
            Else
                Return 0
            End If
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Devuelve el archivo usado para cargar el ensamblado.
    ''' </summary>
    ''' <param name="assembly">Ensamblado.</param>
    <Extension>
    Public Function AssemblyFile(assembly As System.Reflection.Assembly) As System.IO.FileInfo
        ' A Nothing assembly yields Nothing rather than an exception.
        Dim f As String = If(assembly Is Nothing OrElse assembly.IsDynamic, Nothing, assembly.Location)
        If String.IsNullOrEmpty(f) Then
            Return Nothing
        Else
            Return f.ToFileInfo
        End If
    End Function
End Module
