Namespace Data
    ''' <summary>
    ''' Auto is zero, so it is the value an unassigned field or variable of this enum holds.
    ''' </summary>
    Public Enum ProxyTypes
        Auto = 0
        SinProxy = 1
        ConProxy = 2
    End Enum
End Namespace
