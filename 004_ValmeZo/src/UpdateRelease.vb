Imports Sydadex.Sql
Imports ValmeZo.Language

''' <summary>
''' One release parsed from a line of a releases list; Download caches its file locally and Date
''' looks up its end time in the folder's log.
''' </summary>
Public Class UpdateRelease

#Region "PROPERTIES"
    ReadOnly Property Architecture As Architectures
    ReadOnly Property Hash As String
    ReadOnly Property Name As String
    ReadOnly Property Length As Long
    ReadOnly Property UpdateType As UpdatesType
    ReadOnly Property Version As Version
    ReadOnly Property Uri As Uri
    ReadOnly Property UpdatesUri As Uri
#End Region
#Region "Constructores"
    Public Sub New(releasesUri As Uri, line As String, arch As Architectures)
        Architecture = arch
        UpdatesUri = releasesUri.DirectoryUri
        ' Expects exactly three space-separated fields: hash, file name and length; any other
        ' count throws with the line in the message.
        Dim parts = line.Split(" ")
        If parts.Count = 3 Then
            Hash = parts(0)
            Name = parts(1)
            Length = parts(2).ToInt
            ' For a name like Product-1.2.3-Kind.ext, the text after the last "-" up to the first
            ' "." gives Kind as UpdatesType, and the second "-" segment gives Version 1.2.3.
            UpdateType = Name.Split("-").Last.Split(".").First.ToEnum(Of UpdatesType)(Nothing)
            Version = New Version(Name.Split("-").ElementAt(1))
            Uri = UpdatesUri.CombineUrl(Name)
        Else
            Throw New SydadexException(String.Format(Literals.IncorrectVersionFormatColonParameter, line))
        End If

    End Sub

#End Region
#Region "Functions"
    Function Download() As IO.FileInfo
        Dim dir = TempDirectory.CombineDirectory("Update Downloads")
        dir.CreateIfNotExists
        Dim file = dir.Combine(Name)
        ' The cached file is reused only when it exists with the expected length and MD5 hash;
        ' otherwise it is downloaded again, passing one minute as 60000 milliseconds.
        If Not file.Exists OrElse file.Length <> Length OrElse file.Md5Hash <> Hash Then
            Uri.DownloadTo(file, CInt(1.MinutesToTimeSpan.TotalMilliseconds))
        End If
        Return file
    End Function
    ReadOnly Property [Date]() As DateTime?
        Get
            ' A Nothing result becomes an empty list, so a missing log gives a Date of Nothing.
            Dim _logs = UpdatesUri.CombineUrl("log.txt").TrySydadexDeserialize(Of IEnumerable(Of ReleaseLog)).EmptyIfNull
            Return _logs _
                .Where(Function(r) r.Version.IsEqualVersion(Version)) _
                .FirstOrDefault?.EndTime
        End Get
    End Property
    ReadOnly Property ReadableDate As String
        Get
            Return Version.ToString
        End Get
    End Property

#End Region
End Class
