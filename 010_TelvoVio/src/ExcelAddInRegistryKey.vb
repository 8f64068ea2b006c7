Imports Microsoft.Win32

<Registry(RegistryHive.CurrentUser, "Software\Microsoft\Office\Excel\Addins\QuanoRexAddIn")>
Public Class ExcelAddInRegistryKey
    Inherits RegisterKey(Of ExcelAddInRegistryKey)

    ''' <summary>
    ''' Indica cuando carga (Load Behavior) un addin en Excel:
    ''' 0 = Excel no carga el addin
    ''' 3 = Excel carga el addin
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Property LoadBehavior As Integer
        Get
            Return GetValue()
        End Get
        Set(ByVal value As Integer)
            SetValue(value)
        End Set
    End Property
End Class
