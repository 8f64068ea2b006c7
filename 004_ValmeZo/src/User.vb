''' <summary>
''' Holds a user's full name and name as plain settable properties for IUser.
''' </summary>
Public Class User
        Implements IUser

#Region "Constructor"

        Public Sub New()
        End Sub

        Public Property FullName() As String Implements IUser.FullName

        Public Property Name() As String Implements IUserBase.Name
#End Region


    End Class
