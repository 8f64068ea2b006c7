' Locates and runs the updater of an installed product, on the assumption that the running file
' sits in a subfolder whose parent holds Update.exe and the launcher. TryExecuteUpdate checks
' IsValidState, writes a readme with manual update instructions beside Update.exe, and starts it
' with an --update argument that points at the product's update location for the chosen
' architecture. The remaining members compare the current version with the latest known release.
Imports System.Reflection
Imports Sydadex.Sql
Imports ValmeZo.Language
Imports System.IO
Imports System.Text

Public Class Squirrel
    Public ReadOnly Property File As IO.FileInfo
    Public ReadOnly Property ExecutableName As String
    Public ReadOnly Property Product As SydadexProducts
    Public ReadOnly Property Architecture As Architectures
    Sub New(ByVal assembly As Assembly, ByVal arch As Architectures)
        Me.New(assembly.AssemblyFile, assembly.Product, arch)
    End Sub
    Sub New(ByVal file As IO.FileInfo, ByVal product As SydadexProducts, ByVal arch As Architectures)
        Me._File = file
        ' A null file leaves ExecutableName null and makes IsValidState False instead of throwing
        ' here.
        Me._ExecutableName = file?.Name
        Me._Product = product
        Me._Architecture = arch
    End Sub
    Private Const Update As String = "Update.exe"
    Private ReadOnly Property Argument As String
        Get
            Return $"--update={Me.UpdateLocation}"
        End Get
    End Property

    Public ReadOnly Property UpdateLocation As String
        Get
            Dim arch = Me.Architecture
            Return Me.Product.UpdatesLocation(arch).ToString
        End Get
    End Property
    Public ReadOnly Property UpdateExe As IO.FileInfo
        Get
            Return RootDirectory.Combine(Update)
        End Get
    End Property
    Public Sub TryExecuteUpdate()
        If IsValidState Then
            SessionInformation.Add($"Updating:  {UpdateExe.FullName} {Argument}")
            Try
                ' Failures while writing the readme or starting the process are passed to
                ' ExcepcionSilenciosa and are not rethrown, so the caller gets no signal.
                UpdateExe.Directory.Combine("readme.txt").WriteText(Readme)
                UpdateExe.Start(Argument)
            Catch ex As Exception
                ex.ExcepcionSilenciosa
            End Try
        Else
            SessionInformation.Add("No se ha ejecutado la actualización porque la instalación actual no es correcta. Revise si existe el fichero Update.exe.")
        End If
    End Sub
    Public ReadOnly Property IsValidState As Boolean
        Get
            ' AndAlso short-circuits, so File is checked for Nothing before UpdateExe and Launcher
            ' read its Directory.
            Return Me.File IsNot Nothing AndAlso Me.File.Exists AndAlso UpdateExe.Exists AndAlso Me.Launcher.Exists AndAlso (CurrentVersionInfo.Version IsNot Nothing)
        End Get
    End Property
    Private ReadOnly Property RootDirectory As DirectoryInfo
        Get
            ' With File at root\app-1.0\Prog.exe, this gives root, where Update.exe, the launcher
            ' and every app- folder are looked up.
            Return File.Directory.Parent
        End Get
    End Property


    Public ReadOnly Property Launcher As IO.FileInfo
        Get
            Return RootDirectory.Combine(Me.ExecutableName)
        End Get
    End Property
    Public ReadOnly Property Readme As String
        Get
            With New StringBuilder
                .AppendTitleLine(Literals.InformationAboutTheUpdatesAllUpperCase)
                .AppendLine
                .AppendParagraph(String.Format(Literals.ParameterWillBeUpdatedAutomaticallyWhenNeedIt, Me.File.NameWithoutExtension))
                .AppendParagraph(Literals.IfAutomaticUpdatesNotWorkYouCanFindInformationInTheFileSquirrelSetupLogBetweenQuotes)
                .AppendParagraph(Literals.YouCanAlsoTryToUpdateTheProgramByRunningTheFollowingCommandColon)
                .AppendParagraph($"{UpdateExe.FullName.EntrecomillaDoble} {Argument}")

                Return .ToString
            End With
        End Get
    End Property
    Public ReadOnly Property CurrentVersionInfo As UpdateInfo
        Get
            Return CommonResources.UpdateInfo
        End Get
    End Property

    Public ReadOnly Property LastVersionInfo As UpdateInfo
        Get
            Return Me.Product.TryLastVersionForSquirrel(Me.Architecture)
        End Get
    End Property
    Public Function LastRelease() As UpdateRelease
        Dim arch = Me.Architecture
        ' Architecture is read into a local first, so the lambda passed to [Try] captures that
        ' value rather than Me.
        Return [Try](Of UpdateRelease)(Function() Me.Product.LastRelease(arch), Nothing)
    End Function
    Public ReadOnly Property LastVersionFileInfo As IO.FileInfo
        Get
            Dim u = Me.LastVersionInfo?.Version?.ToString
            ' For a version text of 1.2.3 and a file named Prog.exe this gives
            ' root\app-1.2.3\Prog.exe; when no version is known, the folder name is just app- with
            ' nothing after it.
            Return RootDirectory.Combine($"app-{ExtensionesDeString.EmptyIfNull(u)}\{Me.File.Name}")
        End Get
    End Property

    Public ReadOnly Property IsLastVersionDownloaded As Boolean
        Get
            Return LastVersionFileInfo.Exists
        End Get
    End Property
    Public ReadOnly Property IsUpdated As Boolean
        Get
            Dim lastVersion As Version = Me.LastRelease?.Version
            ' Missing release information counts as up to date, so in that case no pending update
            ' is reported.
            If lastVersion Is Nothing Then
                Return True
            Else
                Return lastVersion.IsEqualVersion(CurrentVersionInfo.Version)
            End If
        End Get
    End Property

End Class
