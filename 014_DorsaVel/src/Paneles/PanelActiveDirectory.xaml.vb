' Lets the user pick a user. With no IUser given, the panel binds to itself through Clon.
' Otherwise it keeps the user and hands it to EstablecerViewModel.
Imports System.Windows
Imports ValmeZo
Imports DralaZa

Namespace Paneles
Public Class PanelActiveDirectory
    <ModelProperty>
    Public Property FullName As String
    <ModelProperty>
    Public Shadows Property Name As String

    Private ReadOnly User As IUser

    Public Sub New(usu As IUser)
        MyBase.New(Common.Language.Literals.UserSelection)

        InitializeComponent()

        If usu Is Nothing Then
            DataContext = New Clon(Me)
        Else
            User = usu
            EstablecerViewModel(usu, False)
        End If

        StartSize = New Size(700, 500)
        AcceptIconVisible = False
    End Sub

    ''' <summary>
    ''' Blocks saving with a message and returns False while Name is Nothing or empty. Otherwise it
    ''' defers to the base save.
    ''' </summary>
    Public Overrides Function GuardarCambios() As Boolean
        If String.IsNullOrEmpty(Name) Then
            UserInteraction.Box(Common.Language.Literals.YouMustSelectAUser)
            Return False
        End If

        Return MyBase.GuardarCambios()
    End Function
End Class
End Namespace
