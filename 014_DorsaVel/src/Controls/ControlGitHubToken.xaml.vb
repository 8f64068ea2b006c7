' A lookless WPF control whose default template comes from a resource dictionary in the DorsaVel
' assembly. That template binds to the GitHubToken property. After the template is applied, the
' control finds the help hyperlink part and opens that link's address when it is clicked.
Imports System.Windows
Imports System.Windows.Controls
Imports ValmeZo
Imports DralaZa

Namespace Controls
''' <summary>
''' Shows an access token through a template loaded from the DorsaVel theme dictionary, plus a help
''' hyperlink.
''' </summary>
Public Class ControlGitHubToken : Inherits Control

    Public Shared GitHubTokenProperty As _
                DependencyProperty = DependencyProperty.Register(NameOf(GitHubToken),
                                                      GetType(IGitHubToken),
                                                      GetType(ControlGitHubToken))

    Shared Sub New()
        ' The dictionary is loaded once, in the shared constructor. Its entry keyed by this
        ' control's type becomes the default template for every instance.
        TemplateProperty.OverrideMetadata(GetType(ControlGitHubToken),
                                           New FrameworkPropertyMetadata(New ResourceDictionary() With {
                                                                            .Source = New Uri("pack://application:,,,/DorsaVel;component/Themes/ControlGitHubTokenTemplate.xaml",
                                                                                              UriKind.Absolute)
                                                                        }.Item(GetType(ControlGitHubToken))))
    End Sub

    Public Property GitHubToken() As GitHubToken
        Get
            Return GetValue(GitHubTokenProperty)
        End Get
        Set(value As GitHubToken)
            SetValue(GitHubTokenProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Because the field is WithEvents, assigning a new hyperlink moves the RequestNavigate handler
    ''' to it and detaches it from the old one.
    ''' </summary>
    Private WithEvents _HyperlinkHelp As Documents.Hyperlink

    Public Overrides Sub OnApplyTemplate()
        MyBase.OnApplyTemplate()
        _HyperlinkHelp = FindTemplateElement(Of Documents.Hyperlink)("PART_Hyperlink_GitHub_Tokens")
    End Sub

    Private Sub NavigateToHelp(sender As Object,
                               e As Navigation.RequestNavigateEventArgs) Handles _HyperlinkHelp.RequestNavigate

        ' A WPF Hyperlink outside a navigation host does not follow its NavigateUri by itself, so
        ' the address from the template is opened here.
        e.Uri.Start
    End Sub

End Class
End Namespace
