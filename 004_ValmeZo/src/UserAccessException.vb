' An exception whose Message is whatever text was last stored in its own field, either by the
' constructor or later through SetMessage.
Option Explicit On
Option Strict On
Imports Sydadex.Sql
Public Class UserAccessException
        Inherits SydadexException

        Private _Message As String

        Public Sub SetMessage(ByVal message As String)
            Me._Message = message
        End Sub

        ''' <summary>
        ''' Overrides the base Message, so any text the base class holds is never shown.
        ''' </summary>
        Public Overrides ReadOnly Property Message() As String
            Get
                Return Me._Message
            End Get
        End Property

        ''' <summary>
        ''' Leaves Message as Nothing until SetMessage is called.
        ''' </summary>
        Public Sub New()

        End Sub
        Public Sub New(ByVal message As String)
            Me._Message = message
        End Sub

    End Class
