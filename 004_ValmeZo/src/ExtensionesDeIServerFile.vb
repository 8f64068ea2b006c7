' Builds relative paths for an IServerFile from its Path segments and its name. FullRelativePath
' joins the raw segments and FileName with backslashes. SoftRelativePath prefers Name, joins with
' forward slashes, and strips each segment and the name with QuitarNomenclaturaDeOrden.
Imports Sydadex.Sql
Imports System.Runtime.CompilerServices

<Extension>
Public Module ExtensionesDeIServerFile
    <Extension>
    Function FullRelativePath(sf As IServerFile) As String
        If sf.Path.IsNullOrEmpty Then
            Return sf.FileName
        End If
        ' For example, Path {"a","b"} with FileName "c.txt" gives a\b\c.txt, while an empty or
        ' Nothing Path gives just c.txt.
        Return $"{String.Join("\", sf.Path)}\{sf.FileName}"
    End Function

    <Extension>
    Function SoftRelativePath(sf As IServerFile) As String
        ' Name is used when it is not Nothing; otherwise FileName is used.
        Dim fileName As String = FirstNotNull(sf.Name, sf.FileName)
        If Not sf.Path.IsNullOrEmpty Then
            Dim path = String.Join("/", sf.PathWithoutOrderPart)
            Dim name = fileName?.QuitarNomenclaturaDeOrden
            Return $"{path}/{name}"
        Else
            Return fileName?.QuitarNomenclaturaDeOrden
        End If
    End Function

    <Extension>
    Function PathWithoutOrderPart(sf As IServerFile) As IEnumerable(Of String)
        ' Path must not be Nothing here; SoftRelativePath only calls this after its own
        ' IsNullOrEmpty check.
        Return sf.Path.Select(Function(part) part.QuitarNomenclaturaDeOrden)
    End Function
End Module
