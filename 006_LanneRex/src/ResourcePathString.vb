Imports System.Xml

''' <summary>
''' Clase que guarda los paths a los recursos
''' </summary>
Public Class ResourcePathString

    Private Path As String

    Public Sub New(path As String)
        ' A Nothing path stays Nothing; trailing whitespace is removed.
        Me.Path = path _
                    ?.TrimEnd() 'Omite los espacios presentes en archivos.
    End Sub

    Public Overloads Shared Widening Operator CType(resourcePath As ResourcePathString) As String
        Return resourcePath.Path
    End Operator

    ''' <summary>
    ''' Lets string literals be assigned directly, as the Paths fields do.
    ''' </summary>
    Public Overloads Shared Widening Operator CType(path As String) As ResourcePathString
        Return New ResourcePathString(path)
    End Operator

    Public Overrides Function ToString() As String
        Return Path
    End Function

    Public ReadOnly Property Uri As Uri
        Get
            ' Path must be absolute; a relative string makes New Uri throw.
            Return New Uri(Path)
        End Get
    End Property

    ''' <summary>
    ''' Retorna el xml de una ruta a un recurso
    ''' </summary>
    Public Function ToXmlDocument() As XmlDocument
        Dim doc As New XmlDocument
        ' With no resolver, external DTDs and entities referenced by the XML are never fetched.
        doc.XmlResolver = Nothing
        Using stream As IO.Stream = Recursos.GetResourceStream(Me)
            doc.Load(stream)
        End Using
        Return doc
    End Function

End Class
