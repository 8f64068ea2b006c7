Imports System.Linq

Namespace Reflection
''' <summary>
''' Sistema de descubrimiento de tipos
''' </summary>
Public Class Espejo
    ''' <summary>
    ''' Instanciar un objeto de un tipo dado
    ''' </summary>
    ''' <param name="t">Tipo a Instanciar</param>
    ''' <returns>instancia del tipo</returns>
    Public Function CreaInstancia(t As Type, args As Object()) As Object
        ' CreateInstance picks the constructor that matches args. If args is Nothing or empty, the
        ' parameterless constructor is used.
        Return t.InvokeMember("", System.Reflection.BindingFlags.CreateInstance, Nothing, t, args)
    End Function

    ''' <summary>
    ''' Verifica si un objeto implementa el atributo específicado
    ''' </summary>
    ''' <param name="o">objeto a verificar</param>
    ''' <param name="AttType">atributo</param>
    ''' <returns>verdad o falso</returns>
    Public Function TieneAtributo(o As Object, AttType As Type) As Boolean
        ' Checks only the attributes declared on the object's own type, not on its base types.
        Return o.GetType.IsDefined(AttType, False)
    End Function

    ''' <summary>
    ''' Obtiene todos los tipos existentes dentro de un Ensamblado
    ''' </summary>
    ''' <remarks>Se excluyen los que implemente Dundas</remarks>
    Public Function ObtenerTipos(a As System.Reflection.Assembly) As IEnumerable(Of Type)
        Dim lt As New List(Of Type)
        ' Assemblies with "Dundas" in their full name give an empty result.
        If Not a.FullName.Contains("Dundas") Then
            ' If any type fails to load, GetTypes throws and the whole call fails.
            For Each t As Type In a.GetTypes
                lt.Add(t)
            Next
        End If
        ' MemberType is TypeInfo (32) for top-level types and NestedType (128) for nested ones, so
        ' top-level types come first, then each group is sorted by name.
        Return lt.OrderBy(Function(x) x.MemberType).ThenBy(Function(x) x.Name).Select(Function(x) x)
    End Function

    ''' <summary>
    ''' Unlike the overload that takes an assembly, this one has no Dundas exclusion and no
    ''' ordering.
    ''' </summary>
    Public Function ObtenerTipos() As IEnumerable(Of Type)
        Dim lt As New List(Of Type)

        For Each a As System.Reflection.Assembly In My.Application.Info.LoadedAssemblies
            For Each t As Type In a.GetTypes
                lt.Add(t)
            Next
        Next
        Return lt
    End Function

    Public Function ObtenerNamespaces(a As System.Reflection.Assembly) As IEnumerable(Of String)
        Dim ls As New List(Of String)
        For Each t In a.GetTypes
            ' Types in the global namespace add Nothing, which sorts first.
            Dim s = t.Namespace
            If Not ls.Contains(s) Then
                ls.Add(s)
            End If
        Next
        Return ls.OrderBy(Function(t) t).Select(Function(t) t)
    End Function


    ''' <summary>
    ''' Loads only the direct references of the assemblies loaded when the call starts. Their own
    ''' references are not followed. A reference that cannot be found throws.
    ''' </summary>
    Public Sub CargarTodosLosEnsamblados()
        Dim ls As New List(Of System.Reflection.AssemblyName)
        For Each a As System.Reflection.Assembly In My.Application.Info.LoadedAssemblies
            For Each an In a.GetReferencedAssemblies
                If Not ls.Contains(an) Then
                    ls.Add(an)
                    System.Reflection.Assembly.Load(an.FullName)
                End If
            Next
        Next
    End Sub

    Public Function ObtenerNamespaces() As List(Of String)
        Dim ls As New List(Of String)
        For Each a As System.Reflection.Assembly In My.Application.Info.LoadedAssemblies
            For Each t In a.GetTypes
                Dim s = t.Namespace
                ' Nothing is skipped here, unlike the single-assembly overload.
                If Not ls.Contains(s) And s IsNot Nothing Then
                    ls.Add(s)
                End If
            Next
        Next
        ls.Sort()
        Return ls

    End Function

    ''' <summary>
    ''' Obtiene todos los tipos que implementen un determinado atributo en un Ensamblado
    ''' </summary>
    Public Function ObtenerTipos(a As System.Reflection.Assembly, attributeType As Type) As List(Of Type)
        ' Matches only attributes declared on the type itself, and sorts the result by type name.
        Return (From t As Type In a.GetTypes() Where t.IsDefined(attributeType, False) Order By t.Name Select t).ToList
    End Function

    ''' <summary>
    ''' Obtiene todos los tipos que implementen un determinado atributo en todos los ensambldos cargados
    ''' </summary>
    Public Function ObtenerTipos(attributeType As Type) As List(Of Type)
        Dim ls As New List(Of Type)
        For Each an As System.Reflection.Assembly In My.Application.Info.LoadedAssemblies
            For Each t As Type In an.GetTypes()
                If t.IsDefined(attributeType, False) Then
                    ls.Add(t)
                End If
            Next
        Next
        Return ls
    End Function

    ''' <summary>
    ''' Obtiene todos los miembros públicos de un tipo
    ''' </summary>
    Public Function ObtenerMiembrosPublicos(t As Type) As IEnumerable(Of System.Reflection.MemberInfo)
        ' GetMembers() returns public instance and static members, including inherited ones.
        Dim ls As New List(Of System.Reflection.MemberInfo)
        For Each mi In t.GetMembers()
            ls.Add(mi)
        Next
        ' For example, constructors (1) come before methods (8), which come before properties
        ' (16), each group sorted by name.
        Return ls.OrderBy(Function(x) x.MemberType).ThenBy(Function(x) x.Name).Select(Function(x) x)
    End Function

    Public Function ObtenerAtributo(t As Type, attributeType As Type) As Object
        Dim att() = t.GetCustomAttributes(attributeType, False)
        ' Returns the single match. Zero or several matches throw ArgumentNullException.
        If att.Length = 0 Then
            Throw New ArgumentNullException("Atributo inexistente")
        ElseIf att.Length <> 1 Then
            Throw New ArgumentNullException("Atributo repetido")
        Else
            Return att.GetValue(0)
        End If

    End Function


End Class
End Namespace
