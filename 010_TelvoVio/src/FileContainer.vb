Imports System.IO
Imports ValmeZo
Imports Sydadex.Sql

''' <summary>Raíz que contiene ficheros. Ya sea una carpeta, un site, etc...</summary>
Public Class FileContainer
    Public ReadOnly Directory As DirectoryInfo
    Sub New(dir As DirectoryInfo)
        Me.Directory = dir
    End Sub
    ''' <summary>Lee todos los ficheros que contiene y los de las subcarpetas recursivamente</summary>
    Public ReadOnly Property Files As IEnumerable(Of FileInfo)
        Get
            Return FindFiles(Directory)
        End Get
    End Property
    ''' <summary>
    ''' Lazy recursive walk that yields each file as its folder is read. Hidden files and
    ''' Sydadex marks are skipped. Hidden folders, template folders and, for a site, its
    ''' Destination folder are never entered, so output is not listed as content. A null folder
    ''' yields nothing.
    ''' </summary>
    Private Iterator Function FindFiles(dir As DirectoryInfo) As IEnumerable(Of FileInfo)
        Dim destino = TryCast(Me, SydadexSite)?.Destination
        If dir Is Nothing Then Return
        For Each fi In dir.GetFiles
            If Not fi.IsSydadexMark And Not fi.Hidden Then Yield fi
        Next
        For Each d In dir.GetDirectories()
            If (Not d.IsTemplate And Not d.Hidden) AndAlso (destino Is Nothing OrElse Not destino.EsIgualA(d)) Then
                For Each fi In FindFiles(d)
                    Yield fi
                Next
            End If
        Next
    End Function
End Class
