' Holds one content document: metadata from its YAML header, and the body kept apart in
' ContentWithoutYaml. The file constructor first deserializes the header through the Yaml
' constructor, then fills in what remains: FileInfo, UniqueId, Section, DocumentType and the body.
' Save reverses this by writing the IDocument view back as a header above the body.
Imports System.IO
Imports ValmeZo
Imports Sydadex.Sql

Public Class Document
    Implements IDocument
    Public Property DocumentType As FileExtensions = FileExtensions.Metadata
    Public Property ContentWithoutYaml As String
    Public Property UniqueId As String Implements IDocument.UniqueId
    Public Property SocialMessages As New List(Of String) Implements IDocument.SocialMessages
    Public Property IsDraft As Boolean Implements IDocument.IsDraft
    Public Property Layout As String Implements IDocument.Layout
    Public Property Title As String Implements IDocument.Title
    Public ReadOnly Property Name As String
        Get
            Return Title
        End Get
    End Property
    Public Property [Date] As Date Implements IDocument.Date
    Public Property SecondaryDate As Date Implements IDocument.SecondaryDate
    Public Property Category As String Implements IDocument.Category
    Public Property Categories As IEnumerable(Of String) Implements IDocument.Categories
    Public Property Description As String Implements IDocument.Description
    Public Property CommentIdentifier As String Implements IDocument.CommentIdentifier
    Public Property RelatedUrl As String Implements IDocument.RelatedUrl
    Public Property KeyWords As String Implements IDocument.KeyWords
    Public Property Author As String Implements IDocument.Author
    Public Property Section As String Implements IDocument.Section
    Public Property AdditionalVariables As New Sydadex.Sql.Dictionary Implements IDocument.AdditionalVariables
    Private _url As String
    ''' <summary>
    ''' Resolved on first read from FileInfo's PublicationRelativePath, or empty when there is no
    ''' file, then cached; later changes to FileInfo do not update it, but setting Url does.
    ''' </summary>
    Public Property Url As String Implements IDocument.Url
        Get
            If _url Is Nothing Then
                _url = FileInfo?.PublicationRelativePath
                If _url Is Nothing Then _url = String.Empty
            End If
            Return _url
        End Get
        Set(value As String)
            _url = value
        End Set
    End Property

    Private Const GuidLength As Integer = 10

    Sub New()
        UniqueId = GuidLength.CreateGuid()
    End Sub

    Public Property FileInfo As FileInfo
    Public Property Image As String Implements IDocument.Image

    Public Shared ReadOnly NotVisibleProperties As IEnumerable(Of String) = {"UniqueId", "AdditionalVariables"}

    Sub New(fi As FileInfo)
        Me.New(fi?.ExtraerYaml)
        Me.FileInfo = fi
        ' The file constructor chains to the Yaml constructor, not the parameterless one, so the
        ' id comes from the header, or is created here when the header has none.
        If UniqueId.IsNullOrEmpty Then UniqueId = GuidLength.CreateGuid()
        ' Without a file the document is dated now and has an empty body, and DocumentType stays
        ' Metadata.
        If fi Is Nothing Then
            Me.Date = Date.Now
            Me.ContentWithoutYaml = String.Empty
        Else
            Dim secionFi As FileInfo = fi.Directory.FindOut("sydadex.section")
            ' When an sydadex.section file is found, its Name replaces any Section the header
            ' set.
            If secionFi IsNot Nothing Then
                Me.Section = New Section(secionFi.Directory).Name
            End If

            Me.DocumentType = fi.FileExtension()

            Me.ContentWithoutYaml = CStr(FileInfo.RemoveCabeceraYamlAndApplyVariables())

        End If

    End Sub
    Friend Sub New(yaml As Yaml)
        yaml.YamlDeserializeInto(Me, Me.AdditionalVariables)

        ' The header can leave SocialMessages as Nothing, so it is reset to an empty list that
        ' callers can add to.
        If SocialMessages Is Nothing Then SocialMessages = New List(Of String)
    End Sub

    Public Function SerializeAsYaml() As String
        Return Me.YamlSerialize(Of IDocument)()
    End Function

    ''' <summary>
    ''' The body's trailing whitespace is trimmed and the IDocument YAML is placed on top before the
    ''' whole text is written to FileInfo.
    ''' </summary>
    Public Sub Save()
        Dim txt = ContentWithoutYaml?.TrimEnd
        txt = txt.AddYamleHeader(SerializeAsYaml())
        FileInfo.WriteText(txt)
    End Sub

End Class
