Imports ValmeZo

''' <summary>Tree node of a directory location, showing the accessible paths that ShowPath lets through.</summary>
Public Class NodeDirectoryLocation
    Inherits Nodo

    ''' <summary>A path is shown when it is allowed.</summary>
    Public Overridable Function ShowPath(ap As AccessiblePath) As Boolean
        Return ap.IsAllowed
    End Function
End Class

''' <summary>Tree node of one accessible path, with the same rule for its sub-paths.</summary>
Public Class NodeAccessiblePath
    Inherits NodeDirectoryLocation
End Class
