Imports ValmeZo
Public Class ImageInfo
    ''' <summary>
    ''' Holds the path as already passed through ToWebSlashes.
    ''' </summary>
    Private _Path As String
    Public Property Path As String
        Get
            Return Me._Path
        End Get
        Set(value As String)
            ' Nothing is stored as-is, so ToWebSlashes is never called on a null.
            Me._Path = If(value Is Nothing, Nothing, value.ToWebSlashes)
        End Set
    End Property
    Public Property ToolTip As String
    Public Property Text As String
    Public Property Type As ImageInfoTypes = ImageInfoTypes.Image

    ''' <summary>
    ''' Html items return Text verbatim; others become Markdown image syntax, e.g. Text "Logo",
    ''' relative path img/a.png and ToolTip "Hi" give ![Logo](img/a.png "Hi").
    ''' </summary>
    Function ToMarkDown(rootDirectory As IO.DirectoryInfo)
        If Me.Type = ImageInfoTypes.Html Then
            Return Me.Text
        Else
            Dim sb As New System.Text.StringBuilder
            sb.Append("![" & Me.Text & "](")
            sb.Append(RelativePath(rootDirectory))
            If Not Me.ToolTip.IsNullOrEmpty Then
                sb.Append(" """ & Me.ToolTip & """")
            End If
            sb.Append(")")
            Return sb.ToString
        End If
    End Function

    ''' <summary>
    ''' URLs and calls without a root keep Path unchanged; a file inside the root becomes a
    ''' root-relative web path, and a file outside it keeps its full Path.
    ''' </summary>
    Private Function RelativePath(rootDirectory As IO.DirectoryInfo) As String
        Dim pathFile As IO.FileInfo = Nothing
        If rootDirectory Is Nothing OrElse Me.Path.IsUrl() Then
            Return Me.Path
        End If
        ' SetAndReturn assigns pathFile inside the condition, so RutaRelativa below receives the
        ' same FileInfo that was tested.
        If rootDirectory.Contains(SetAndReturn(pathFile, Me.Path.ToFileInfo())) Then
            Return rootDirectory.RutaRelativa(pathFile).ToWebSlashes()
        Else
            Return Me.Path
        End If
    End Function
End Class
