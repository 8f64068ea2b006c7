''' <summary>
''' The add-in that the Excel host loads: on connection it creates the QuanoRexManager for the host's
''' application and sets it going. The commands of the add-in are the manager's public methods, which
''' its ribbon's buttons call.
''' </summary>
Public Class ThisAddIn
    Public ReadOnly Property Manager As QuanoRexManager

    Public Sub OnConnection(ByVal Application As Object)
        _Manager = New QuanoRexManager(Application, GetType(ThisAddIn).Assembly)
        _Manager.Init()
    End Sub

    ''' <summary>
    ''' Office asks the connected add-in for its ribbon.
    ''' </summary>
    Public Function CreateRibbonExtensibilityObject() As Microsoft.Office.Core.IRibbonExtensibility
        Return New Ribbon(Manager)
    End Function
End Class
