' A text box with a button for choosing one file, whose Value holds a FileInfo. The button command
' opens a file dialog that starts in Directory and is filtered by AllowedExtensions. When
' AllowDiferentDirectory is off, the dialog is shown again until the user picks a file under
' Directory or cancels. Typed text goes the other way: it becomes a FileInfo, with relative text
' resolved against Directory. Value is shown as text relative to Directory when
' UseRelativePathIfPossible is on. Directory is the one setting shared by the dialog, the check,
' the parsing and the display.
Imports System.IO
Imports System.Windows
Imports System.Windows.Controls
Imports ValmeZo
Imports Sydadex.Sql

Namespace Controls
Public Class CampoSeleccionarArchivo : Inherits TextBoxConBoton

    Public Shared ReadOnly DirectoryProperty As _
            DependencyProperty = DependencyProperty.Register(NameOf(Directory),
                                                             GetType(DirectoryInfo),
                                                             GetType(CampoSeleccionarArchivo))

    ''' <summary>
    ''' Defaults to True, so the under-Directory check only runs when this is turned off.
    ''' </summary>
    Public Shared ReadOnly AllowDiferentDirectoryProperty As _
            DependencyProperty = DependencyProperty.Register(NameOf(AllowDiferentDirectory),
                                                             GetType(Boolean),
                                                             GetType(CampoSeleccionarArchivo),
                                                             New FrameworkPropertyMetadata(True))
    Public Shared ReadOnly AllowedExtensionsProperty As _
            DependencyProperty = DependencyProperty.Register(NameOf(AllowedExtensions),
                                                             GetType(IEnumerable(Of FileExtensions)),
                                                             GetType(CampoSeleccionarArchivo))
    ''' <summary>
    ''' Not given metadata, so it starts as False and the full path is shown.
    ''' </summary>
    Public Shared ReadOnly UseRelativePathIfPossibleProperty As _
            DependencyProperty = DependencyProperty.Register(NameOf(UseRelativePathIfPossible),
                                                             GetType(Boolean),
                                                             GetType(CampoSeleccionarArchivo))

    Shared Sub New()
        ' Makes FullName the default display member for this control and attaches ValueChanged to
        ' changes of that setting.
        DisplayMemberPathProperty.OverrideMetadata(GetType(CampoSeleccionarArchivo),
                                                   New FrameworkPropertyMetadata("FullName", AddressOf ValueChanged))
    End Sub

    Public Sub New()
        ' The base control's button runs BuscarArchivo.
        ButtonCommand = New Comando(AddressOf BuscarArchivo)
    End Sub

    Public Property Directory As DirectoryInfo

        Get
            Return GetValue(DirectoryProperty)
        End Get

        Set(ByVal value As DirectoryInfo)
            SetValue(DirectoryProperty, value)
        End Set

    End Property

    Public Property AllowDiferentDirectory As Boolean

        Get
            Return GetValue(AllowDiferentDirectoryProperty)
        End Get

        Set(ByVal value As Boolean)
            SetValue(AllowDiferentDirectoryProperty, value)
        End Set

    End Property

    Public Property AllowedExtensions As IEnumerable(Of FileExtensions)

        Get
            Return GetValue(AllowedExtensionsProperty)
        End Get

        Set(ByVal value As IEnumerable(Of FileExtensions))
            SetValue(AllowedExtensionsProperty, value)
        End Set

    End Property

    Public Property UseRelativePathIfPossible As Boolean

        Get
            Return GetValue(UseRelativePathIfPossibleProperty)
        End Get

        Set(ByVal value As Boolean)
            SetValue(UseRelativePathIfPossibleProperty, value)
        End Set

    End Property

    Public Sub BuscarArchivo()
        ' Returns Nothing when the user cancels, which leaves Value unchanged.
        Dim archivo As FileInfo = OpenFileDialog.SelectFile(
                                        New OpenFileDialogOptions() With {
                                            .InitialDirectory = Directory,
                                            .IsMultiselect = False,
                                            .Extensions = AllowedExtensions
                                    })

        If archivo IsNot Nothing Then
            Dim rutaRelativa As String = Nothing

            ' The check needs both the restriction and a Directory, so a null Directory lets any
            ' file through.
            If AllowDiferentDirectory = False AndAlso Directory IsNot Nothing Then
                ' A relative path that is empty or still rooted means the file lies outside
                ' Directory, so it counts as a rejection.
                If Helper.SetAndReturn(rutaRelativa, Directory.RutaRelativaONada(archivo)).IsNullOrEmpty OrElse Path.IsPathRooted(rutaRelativa) Then
                    UserInteraction.Box(String.Format(Common.Language.Literals.TheFileMustBeInsideParameterBetweenQuotes, Directory.FullName))
                    ' Reopens the dialog after the message. Exit Sub stops this call from
                    ' assigning the rejected file once the inner call returns. The loop only ends
                    ' on a valid pick or a cancel.
                    BuscarArchivo()
                    Exit Sub
                End If
            End If

            Value = archivo
        End If
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As TextChangedEventArgs)
        MyBase.OnTextChanged(e)

        ' Text that cannot be resolved gives Nothing, so typing something invalid clears Value
        ' instead of keeping the old file.
        Dim valor As FileInfo = GetCurrentFileInfo()

        ' The flag is raised only around this assignment, so a Value change caused by typing can
        ' be told apart from one set in code.
        IsUpdatingValueFromText = True
        Value = valor
        IsUpdatingValueFromText = False
    End Sub

    Protected Overrides Function TextoDelValue() As String

        ' The TypeOf test guards the CType below. Any other Value falls back to the base text.
        If UseRelativePathIfPossible AndAlso Directory IsNot Nothing AndAlso TypeOf Value Is FileInfo Then
            Return Directory.RutaRelativa(CType(Value, FileInfo))
        Else
            Return MyBase.TextoDelValue
        End If
    End Function

    Private Function GetCurrentFileInfo() As FileInfo

        Try
            ' For example, "C:\a.txt" is used as it is, while "sub\a.txt" with Directory C:\Data
            ' is combined into a path under C:\Data. Without a Directory, relative text gives
            ' Nothing.
            If IO.Path.IsPathRooted(Text) Then Return New FileInfo(Text)
            If Directory IsNot Nothing Then Return Directory.Combine(Text)
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class
End Namespace
