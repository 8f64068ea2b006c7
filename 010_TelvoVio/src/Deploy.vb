' Builds an in-memory tree of a folder and everything under it, giving each folder and file an
' identifier that is shaped from its name or relative path. Constructing a WixDirectory first
' creates the folder if it is missing, then wraps each file as a WixFile and recursively
' constructs every subfolder. All of these share one model, whose IdsUtilizados set keeps
' directory IDs unique across the whole tree. Each file also reads from that model the extension
' records bound to its ID and the list of names it must never overwrite.
Imports Sydadex
Imports ValmeZo
Imports Sydadex.Sql
Imports System.IO
Imports NuGet
Imports System.IO.Compression
Imports Google.Apis.Calendar.v3.Data
Imports Octokit

#Disable Warning IDE1006 ' Naming Styles
Public Class WixDirectory
#Enable Warning IDE1006 ' Naming Styles
    Public ReadOnly DirectoryInfo As DirectoryInfo
    Public ReadOnly Files As IEnumerable(Of WixFile)
    Public ReadOnly AllFiles As IEnumerable(Of WixFile)
    Public ReadOnly Directories As IEnumerable(Of WixDirectory)
    Public ReadOnly AllDirectories As IEnumerable(Of WixDirectory)

    Public Property Id As String
    Public Property Name As String
    Public ReadOnly Model As WixModel
    Public Sub New(ByVal di As DirectoryInfo, ByVal model As WixModel)
        ' The folder is created before listing, so that GetFiles and GetDirectories have an
        ' existing folder to read.
        di.CreateIfNotExists
        Me.Model = model
        Me.DirectoryInfo = di
        Files = (From fi In Me.DirectoryInfo.GetFiles
                 Select New WixFile(fi, Me)).ToList

        Directories = (From d In Me.DirectoryInfo.GetDirectories
                  Select New WixDirectory(d, Me.Model)).ToList
        ' AllDirectories is this folder plus every descendant, taken depth-first. It is left lazy,
        ' but the child lists it walks are fixed lists.
        AllDirectories = {Me}.Union((From d In Me.Directories
                                    From inner_dir In d.AllDirectories
                                    Select inner_dir))
        AllFiles = (From d In Me.AllDirectories
                    From f In d.Files
                    Select f).ToList
        ' For example, "my-app dir" becomes "my_app_dir", and then "my_app_dir_" if that ID is
        ' taken. Children were constructed on the lines above, so descendants claim their IDs
        ' before their parent does.
        Me.Id = Me.DirectoryInfo.Name.Replace("-", "_").Replace(" ", "_")
        Do While Me.Model.IdsUtilizados.Contains(Me.Id)
            Me.Id = Me.Id + "_"
        Loop

        Me.Model.IdsUtilizados.Add(Me.Id)
        Name = Me.DirectoryInfo.Name
    End Sub
End Class

#Disable Warning IDE1006 ' Naming Styles
Public Class WixFile
#Enable Warning IDE1006 ' Naming Styles
    Private ReadOnly FileInfo As FileInfo
    Public ReadOnly Id As String
    Public ReadOnly Hash As String
    Public ReadOnly Name As String
    Public ReadOnly Source As String
    Public ReadOnly IsExe As Boolean

    Private ReadOnly WixDirectory As WixDirectory
    Public ReadOnly DocumentExtensions As IEnumerable(Of DocumentExtension)
    Public ReadOnly HasDocumentExtensions As Boolean
    Public ReadOnly NeverOverwrite As String
    Sub New(ByVal fi As FileInfo, ByVal dir As WixDirectory)
        Me.WixDirectory = dir
        Me.FileInfo = fi
        ' The file ID is its path relative to the model root, with separators, spaces, dashes and
        ' "!" turned into underscores.
        Me.Id = Me.WixDirectory.Model.DirectoryInfo.PathRelativo(Me.FileInfo).Replace("/", "_").Replace(" ", "_").Replace("\", "_").Replace("-", "_").Replace("!", "_")
        ' An ID of more than 72 characters keeps its first 36 and last 36 characters, so a
        ' 100-character ID loses its middle 28. File IDs are not checked against IdsUtilizados.
        If Me.Id.Length > 72 Then Me.Id = Me.Id.Left(72 \ 2) + Me.Id.Right(72 \ 2)
        Me.Hash = Me.Id.MD5
        ' When the model has no extensions, DocumentExtensions stays Nothing and
        ' HasDocumentExtensions stays False.
        If dir.Model.DocumentExtensions IsNot Nothing Then
            Me.DocumentExtensions = dir.Model.DocumentExtensions.Where(Function(dc) dc.ExecutableId.EsEquivalente(Me.Id)).ToList
            Me.HasDocumentExtensions = Me.DocumentExtensions.Count > 0
        End If
        ' "app.exe.deploy" becomes "app.exe", so IsExe tests the name after the removal.
        Me.Name = Me.FileInfo.Name.Replace(".deploy", String.Empty)
        Me.Source = fi.FullName
        Me.IsExe = Path.GetExtension(Me.Name).ToLowerInvariant = ".exe"
        ' The match uses the original name, which still contains ".deploy".
        Me.NeverOverwrite = If(Me.WixDirectory.Model.NotOverwriteFiles.Contains(Me.FileInfo.Name), "yes", "no")
    End Sub
End Class
