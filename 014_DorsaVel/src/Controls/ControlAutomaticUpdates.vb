' A WPF templated control with two bindable values, CheckForUpdates and InterfaceLanguage, each
' stored in a registered dependency property and read or written through a plain property wrapper.
' Its look comes from a template loaded once, when the type is first used.
Imports ValmeZo

Namespace Controls
Public Class ControlAutomaticUpdates
    Inherits Control

    Public Shared ReadOnly CheckForUpdatesProperty As DependencyProperty = DependencyProperty.Register("CheckForUpdates", GetType(Boolean), GetType(ControlAutomaticUpdates))

    Public Shared ReadOnly InterfaceLanguageProperty As DependencyProperty = DependencyProperty.Register("InterfaceLanguage", GetType(InterfaceLanguages), GetType(ControlAutomaticUpdates))

    Shared Sub New()
        ' The dictionary is loaded from the assembly's Themes folder, and its entry keyed by this
        ' control's type becomes the default Template for every instance. Because this is done
        ' through a metadata override, instances need no theme style.
        Dim rd As New ResourceDictionary With {.Source = New Uri("pack://application:,,,/DorsaVel;component/Themes/ControlAutomaticUpdatesTemplate.xaml", UriKind.Absolute)}
        TemplateProperty.OverrideMetadata(GetType(ControlAutomaticUpdates), New FrameworkPropertyMetadata(rd(GetType(ControlAutomaticUpdates))))
    End Sub

    Property CheckForUpdates As Boolean
        Get
            ' No metadata was registered, so an unset value reads as False, the Boolean default.
            Return GetValue(CheckForUpdatesProperty)
        End Get
        Set(value As Boolean)
            SetValue(CheckForUpdatesProperty, value)
        End Set
    End Property

    Property InterfaceLanguage As InterfaceLanguages
        Get
            Return GetValue(InterfaceLanguageProperty)
        End Get
        Set(value As InterfaceLanguages)
            SetValue(InterfaceLanguageProperty, value)
        End Set
    End Property

End Class
End Namespace
