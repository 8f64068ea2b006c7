''' <summary>
''' Rule that holds a file name, set through its constructor.
''' </summary>
Friend Class IncludeRule
    Inherits Rule

    Public Property Filename As String

    Public Sub New(file As String)
        Me.Filename = file
    End Sub
End Class
