' Lets the user pick a directory location on Amazon S3, GitHub or the local file system, and test
' whether it exists. The nested view model keeps one location object for each drive kind.
' DriveType chooses which of them SelectedLocation, Credentials, UseDefaultCredentials and Name
' read from. Show builds the panel from an initial location, whose drive type decides which of the
' three slots it fills, then displays it modally and hands back the selected location only when
' the window reports acceptance.
Imports ValmeZo
Imports ValmeZo.Language
Imports ValmeZo.Model
Imports DralaZa
Imports Sydadex.Sql

Namespace Paneles
    Public Class PanelDirectoryLocation
        Inherits PanelBase
#Region "Para el DataContext"
        ''' <summary>
        ''' Relies on the constructor having assigned the view model to DataContext.
        ''' </summary>
        Public ReadOnly Property DirectoryLocationViewModel As PanelPanelDirectoryLocationDrivesViewModel
            Get
                Return DataContext
            End Get
        End Property

        Public Class PanelPanelDirectoryLocationDrivesViewModel
            Inherits NotifyPropertyChanged

            Public Property DriveType As PanelDirectoryLocationDrives
                Get
                    Return _DriveType
                End Get
                Set(ByVal value As PanelDirectoryLocationDrives)
                    _DriveType = value
                    RaisePropertyChanged("DriveType")

                    'Las demás las debe re-establecer, pues el DriveType puede fijado por clases heredadas
                    RaisePropertyChanged("SelectedLocation")
                    RaisePropertyChanged("Name")
                End Set
            End Property
            Private _DriveType As PanelDirectoryLocationDrives

            ''' <summary>
            ''' Maps DriveType to one of the three location instances; any other enum value gives
            ''' Nothing, and Name then returns Nothing as well.
            ''' </summary>
            Public ReadOnly Property SelectedLocation As IDirectoryLocation
                Get
                    Select Case DriveType
                        Case PanelDirectoryLocationDrives.AmazonS3
                            Return AmazonS3Location
                        Case PanelDirectoryLocationDrives.GitHub
                            Return GitHubLocation
                        Case PanelDirectoryLocationDrives.Local
                            Return LocalLocation
                        Case Else
                            Return Nothing
                    End Select
                End Get
            End Property

            ''' <summary>
            ''' Reads the credentials of the selected location's drive, or Nothing when that
            ''' location has no drive.
            ''' </summary>
            Public ReadOnly Property Credentials As IDriveCredentials
                Get
                    Return SelectedLocation.Drive?.Credentials
                End Get
            End Property

            ''' <summary>
            ''' Gets False when the selected location has no drive; setting it in that case changes
            ''' nothing but still raises the change notification.
            ''' </summary>
            Public Property UseDefaultCredentials As Boolean
                Get
                    Return SelectedLocation.Drive IsNot Nothing AndAlso SelectedLocation.Drive.UseDefaultCredentials
                End Get
                Set(ByVal value As Boolean)
                    If SelectedLocation.Drive IsNot Nothing Then
                        SelectedLocation.Drive.UseDefaultCredentials = value
                    End If
                    RaisePropertyChanged("UseDefaultCredentials")
                End Set
            End Property

            Public ReadOnly Property Name As String
                Get
                    Return SelectedLocation?.DirectoryName
                End Get
            End Property

            ''' <summary>
            ''' Each drive kind keeps its own instance for the lifetime of the view model, so
            ''' switching DriveType back and forth keeps what was entered in the other slots.
            ''' </summary>
            Public ReadOnly Property AmazonS3Location As New AmazonS3DirectoryLocation With {.Bucket = New AmazonS3Bucket}
            Public ReadOnly Property GitHubLocation As New GitHubDirectoryLocation With {.GitHub = New GitHubDrive}
            Public ReadOnly Property LocalLocation As New DirectoryLocation

            ''' <summary>
            ''' AmazonS3 is the default when the given location is Nothing or matches none of the
            ''' checks. The drive type is tested before the DirectoryLocation type, so a location
            ''' with an S3 bucket or a GitHub drive goes into that slot even if it is also a
            ''' DirectoryLocation. The matching slot receives location.SydadexClone instead of the
            ''' passed object itself.
            ''' </summary>
            Public Sub New(ByVal location As IDirectoryLocation)
                DriveType = PanelDirectoryLocationDrives.AmazonS3
                If TypeOf location?.Drive Is AmazonS3Bucket Then
                    _AmazonS3Location = location.SydadexClone
                    DriveType = PanelDirectoryLocationDrives.AmazonS3
                ElseIf TypeOf location?.Drive Is GitHubDrive Then
                    _GitHubLocation = location.SydadexClone
                    DriveType = PanelDirectoryLocationDrives.GitHub
                ElseIf TypeOf location Is DirectoryLocation Then
                    _LocalLocation = location.SydadexClone
                    DriveType = PanelDirectoryLocationDrives.Local
                End If

                '-----------------
                'Inicializar propiedades
                If AmazonS3Location.Drive Is Nothing Then
                    AmazonS3Location.Bucket = New AmazonS3Bucket
                End If
                If GitHubLocation.GitHub Is Nothing Then
                    GitHubLocation.GitHub = New GitHubDrive
                End If
                If AmazonS3Location.Drive.Credentials Is Nothing Then
                    AmazonS3Location.Drive.Credentials = New AmazonKey
                End If
                If GitHubLocation.Drive.Credentials Is Nothing Then
                    GitHubLocation.Drive.Credentials = New GitHubToken
                End If
            End Sub

#Region "VerificarCommand"
            ''' <summary>
            ''' Command that runs Verificar; the outcome reaches the user only through message
            ''' boxes.
            ''' </summary>
            Public Property VerificarCommand As New Comando(
        AddressOf Verificar)
            ''' <summary>
            ''' Any exception is reported as a failed connection together with the exception. This
            ''' includes the NotImplementedException that SelectedLocationExists throws when no slot
            ''' is selected.
            ''' </summary>
            Private Sub Verificar()
                Try
                    If SelectedLocationExists() Then
                        Box(Literals.SydadexServerConnectionHasBeenEstablished & vbCrLf & vbCrLf &
                            Literals.TheSpecifiedDirectoryDoesExists)
                    Else
                        Box(Literals.SydadexServerConnectionHasBeenEstablished & vbCrLf & vbCrLf &
                            Literals.TheSpecifiedDirectoryDoesNotExists)
                    End If

                Catch ex As Exception
                    Box(Literals.TheConnectionToTheServerHasFailed, ex)
                End Try
            End Sub
#End Region

#Region "LocationExists"
            ''' <summary>
            ''' Picks the branch by reference identity between SelectedLocation and the three slots,
            ''' so it follows the current DriveType.
            ''' </summary>
            Private Function SelectedLocationExists() As Boolean
                If SelectedLocation Is AmazonS3Location Then
                    Return AmazonS3Location.Bucket.FileExistsWithException(AmazonS3Location.Path)

                ElseIf SelectedLocation Is GitHubLocation Then
                    Return GitHubLocation.GitHub.Exists(SelectedLocation)

                ElseIf SelectedLocation Is LocalLocation Then
                    Return LocalLocation.Exists

                Else
                    Throw New NotImplementedException

                End If
            End Function
#End Region

        End Class

#End Region


#Region "Inicializar"
        ''' <summary>
        ''' Returns the selected location after acceptance and the untouched defaultValue otherwise,
        ''' so cancelling returns none of the edited slots.
        ''' </summary>
        Public Shared Function Show(ByVal defaultValue As IDirectoryLocation) As IDirectoryLocation
            Dim panel As New PanelDirectoryLocation(defaultValue)
            If VentanaBase.MostrarVentana(panel) Then
                Return panel.DirectoryLocationViewModel.SelectedLocation
            End If

            Return defaultValue
        End Function

        ''' <summary>
        ''' DataContext is assigned before InitializeComponent, so DirectoryLocationViewModel
        ''' already returns the view model while the markup loads. The width starts at 450 and the
        ''' height is fixed at MinHeight.
        ''' </summary>
        Private Sub New(ByVal location As IDirectoryLocation)
            MyBase.New(Literals.Location)
            DataContext = New PanelPanelDirectoryLocationDrivesViewModel(location)
            InitializeComponent()
            StartSize = New System.Windows.Size(450, MinHeight)
            IsHeightSizable = False
            CerrarSinPreguntar = True
            AcceptIconVisible = False
        End Sub
#End Region

    End Class
End Namespace
