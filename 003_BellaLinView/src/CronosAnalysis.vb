''' <summary>
''' What the property dialogs bind their application commands to: the running program and its
''' active main window.
''' </summary>
Public NotInheritable Class CronosAnalysis

    Public Shared ReadOnly Property Current As DorsaVel.SydadexApplication
        Get
            Return DorsaVel.SydadexApplication.Current
        End Get
    End Property

    Public Shared ReadOnly Property CurrentWindow As Window
        Get
            Return Application.Current?.MainWindow
        End Get
    End Property

End Class
