''' <summary>Members of the model that the WPF dialogs (014) read.</summary>
Partial Public Class EntryAssembly
    Public Shared ReadOnly Property MainColor As NamedColor
        Get
            Return ExtensionesDeAssembly.MainColor(Assembly)
        End Get
    End Property
End Class

Partial Public Interface ICommonConfiguration
    ''' <summary>The proxy that network calls go through (PanelConfiguracionRed edits it).</summary>
    Property Proxy As INetworkProxy
End Interface

Partial Public Class CommonConfiguration
    Public Property Proxy As INetworkProxy Implements ICommonConfiguration.Proxy
End Class

Partial Public Class CampoInfo
    ''' <summary>Name, type and nullability, as a field's tooltip shows them.</summary>
    Public Function LongDescription() As String
        Return $"{Name} {DataType()}" & If(IFieldInfo_IsNullable, " NULL", " NOT NULL")
    End Function
End Class

Partial Public Class ForeignKey
    ''' <summary>The key as read from the table tableFrom: its columns, the table and columns they reference, and its rules.</summary>
    Public Function Description(tableFrom As String) As String
        Return $"{tableFrom} ({String.Join(", ", ColumnNames.EmptyIfNull)}) -> {ReferencedTableName} ({String.Join(", ", ReferencedColumnNames.EmptyIfNull)}) ON UPDATE {UpdateRule} ON DELETE {DeleteRule}"
    End Function
End Class
