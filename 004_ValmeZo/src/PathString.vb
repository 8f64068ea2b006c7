' Wraps a path string with implicit conversions to and from String, a slash-normalizing Combine,
' and segment helpers for building relative URLs back to the root. The segments are split lazily
' and cached. _Path is only assigned in the constructor, so the cache stays valid.
Imports System.IO
Imports Sydadex.Sql

<StringWidening>
Public Class PathString
    Private _Path As String
    Private _Segments As List(Of String)

    Public Sub New(path As String)
        ' Trailing whitespace is trimmed; Nothing stays Nothing.
        Me._Path = path?.TrimEnd()
    End Sub

#Region "Operators"
    Public Shared Widening Operator CType(p1 As PathString) As String
        Return p1._Path
    End Operator

    Public Shared Widening Operator CType(p1 As String) As PathString
        Return New PathString(p1)
    End Operator
#End Region

    <NoSerialize>
    Public ReadOnly Property Extension As FileExtensions
        Get
            Return TempDirectory.Combine(Me._Path).FileExtension
        End Get
    End Property

    <NoSerialize>
    Public ReadOnly Property PathExtension As String
        Get
            Return System.IO.Path.GetExtension(Me._Path)
        End Get
    End Property

    <NoSerialize>
    Public ReadOnly Property MimeType As String
        Get
            Return Device.OperatingSystem.GetMimeType(Me.PathExtension)
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return Me._Path
    End Function

    Public Function Combine(path As PathString) As PathString
        ' Trims the slashes at the join so "a/b/" plus "/c" gives "a/b/c". When this path is "."
        ' or empty, the other path is returned alone. "/./" collapses, so "a/." plus "b" gives
        ' "a/b".
        Dim p1 As String = Me._Path.ToString.TrimFinalSlash
        Dim p2 As String = path.ToString.TrimStartingSlash
        If p1 <> "." And p1 <> String.Empty Then p2 = $"{p1}/{p2}"
        p2 = p2.Replace("/./", "/")
        Return p2
    End Function

    Public Function ToWebSlashes() As PathString
        Return Me.ToString().ToWebSlashes()
    End Function

    Public Function UrlToRoot() As PathString
        ' Joins one ".." per segment beyond the first with slashes. For "a/b/c.html", which has
        ' three segments, that gives "../..". A single segment gives ".".
        Dim count As Integer = Me.Segments.Count
        If count > 1 Then
            Return String.Join("/", "..".Repeat(count - 1))
        Else
            Return "."
        End If
    End Function

    Public Function PathTo(target As String) As String
        ' A relative target is prefixed with the path back to the root, so from "a/b.html" the
        ' target "img/x.png" becomes "../img/x.png". Absolute targets and Nothing are returned
        ' unchanged.
        If target IsNot Nothing AndAlso target.IsRelativePath Then
            Return CType(Me.UrlToRoot().Combine(target), String)
        Else
            Return target
        End If
    End Function

    Public Function ToWindowsSlashes() As PathString
        Return Me.ToString().ToWindowsSlashes()
    End Function

    Public ReadOnly Property Segments As IEnumerable(Of String)
        Get
            If Me._Segments Is Nothing Then
                Me._Segments = New List(Of String)
                ' In VB, Nothing compares equal to an empty string, so a Nothing path also yields
                ' no segments.
                If Me._Path <> String.Empty Then Me._Segments.AddRange(Me._Path.ToWebSlashes.Split("/"))
            End If
            Return Me._Segments
        End Get
    End Property

    Public ReadOnly Property IsNullOrEmpty As Boolean
        Get
            Return Me._Path.IsNullOrEmpty
        End Get
    End Property

    Public Function AllSegmentsButLast() As PathString
        ' "a/b/c" gives "a/b". An empty path gives Take(-1), which returns no items, so the result
        ' is an empty string.
        Dim result As IEnumerable(Of String) = Me.Segments.Take(Me.Segments.Count - 1)
        Return String.Join("/", result)
    End Function

    Public Function LastSegments() As PathString
        ' Last throws on an empty path, because it then has no segments.
        Return Me.Segments.Last
    End Function

End Class
