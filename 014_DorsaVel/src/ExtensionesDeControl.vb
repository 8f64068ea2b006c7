''' <summary>
''' Looks up a named element in a control's applied template and returns it as the requested type.
''' </summary>
Public Module ExtensionesDeControl
    <System.Runtime.CompilerServices.Extension>
    Public Function FindTemplateElement(Of T)(control As Windows.Controls.Control, elementName As String) As T
        Return control.Template.FindName(elementName, control)
    End Function
End Module
