Imports ValmeZo
Imports Reports = DorsaVel.Reports


Public Class Application
    Inherits DorsaVel.SydadexApplication
    Private Shared _Singleton As Application

    ''' <summary>
    ''' Created on first access and reused from then on.
    ''' </summary>
    Public Shared ReadOnly Property Singleton As Application
        Get
            If _Singleton Is Nothing Then
                _Singleton = New Application()
            End If
            Return _Singleton
        End Get
    End Property
    ''' <summary>
    ''' This application supplies no main window of its own.
    ''' </summary>
    Public Overrides Function NewMainWindow() As Windows.Window
        Return Nothing
    End Function

    Public Overrides Function Icono() As Windows.Media.ImageSource
        ' The pack URI resolves only if favicon.ico is built as a resource of the QuanoRex
        ' assembly.
        Return System.Windows.Media.Imaging.BitmapFrame.Create(New Uri($"pack://application:,,,/QuanoRex;component/Resources/favicon.ico"))
    End Function


End Class
