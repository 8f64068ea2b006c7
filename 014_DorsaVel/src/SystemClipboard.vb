''' <summary>Copies text or data to the clipboard, optionally telling the user.</summary>
Public Module SystemClipboard

    Public Sub Copy(text As String, Optional message As String = Nothing)
        Clipboard.SetText(If(text, ""))
        If message IsNot Nothing Then ValmeZo.UserInteraction.Box(message)
    End Sub

    Public Sub Copy(data As DataObject)
        Clipboard.SetDataObject(data, True)
    End Sub

    Public Sub Copy(obj As Object)
        If TypeOf obj Is DataObject Then Copy(CType(obj, DataObject)) Else Copy(obj?.ToString)
    End Sub

End Module
