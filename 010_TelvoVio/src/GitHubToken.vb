' Holds a GitHub personal access token that also serves as drive credentials, and checks it by
' asking GitHub for the authenticated user. Verification reports its outcome as an ExecutionResult
' with a localized message.
Imports ValmeZo
Imports Sydadex.Sql

Public Class GitHubToken
    Implements IGitHubToken

    ''' <summary>
    ''' Because the token doubles as IDriveCredentials.Password and the name as
    ''' IDriveCredentials.User, the object can be passed wherever drive credentials are expected.
    ''' </summary>
    Public Property Token As String Implements IGitHubToken.Token, IDriveCredentials.Password
    Public Property Name As String Implements IGitHubToken.Name, IDriveCredentials.User

    Public Sub New()

    End Sub

    Public Sub New(token As String)
        Me.New()
        Me.Token = token
    End Sub

    Public Function Verify() As ExecutionResult
        ' An empty token is rejected before any request is made.
        If Token.IsNullOrEmpty Then
            Return New ExecutionResult(Common.Language.Literals.TheGitHubTokenMustBeSpecified,
                                       ExecutionResultType.Error)
        End If

        Try
            ' The current-user endpoint requires authentication, so a successful reply shows the
            ' token works, and its login is reported back.
            Dim us = GitHubDrive.ProductHeader.CreateNewClient(Me).User.Current().Result

            Return New ExecutionResult(String.Format(Common.Language.Literals.
                                       TheCredentialsAreCorrectTheUserAssociatedToThisAccountIsColonParameter,
                                       us.Login), ExecutionResultType.Correct)
        Catch ex As AggregateException
            ' Result wraps API failures in an AggregateException, and the message of its inner
            ' exception is the one shown.
            Return New ExecutionResult(String.Format(Common.Language.Literals.
                                       TheCredentialsAreNotCorrectColonParameter,
                                       ex.InnerException.EfectiveMessage),
                                       ExecutionResultType.Error)
        Catch ex As Exception
            Return New ExecutionResult(ex.EfectiveMessage, ExecutionResultType.Error)
        End Try
    End Function

End Class
