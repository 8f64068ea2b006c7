' Describes a file extension tied to an executable, which a WixFile picks up when ExecutableId
' equals its ID.
Imports Sydadex
Imports Sydadex.Sql

<SDL("DocumentExtension")>
Public Class DocumentExtension
    Public Property ExecutableId As String
    ''' <summary>
    ''' Debe incluir punto
    ''' </summary>
    Public Property Extension As String
    Public Property Description As String
    Public Property IconId As String

    Public ReadOnly Property Id As String
        Get
            ' For example, ExecutableId "App exe" with Extension ".abc" gives "Appexe.abc".
            Return $"{Me.ExecutableId}{Me.Extension}".Replace(" ", String.Empty)
        End Get
    End Property
    Public ReadOnly Property HasIcon As Boolean
        Get
            Return Me.IconId IsNot Nothing
        End Get
    End Property
End Class
