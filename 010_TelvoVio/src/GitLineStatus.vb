Imports System.Security.Cryptography
Imports ValmeZo

''' <summary>
''' Three states a line can have: unchanged (Normal), Added or Deleted.
''' </summary>
Public Enum GitLineStatus
    Normal

    Added

    Deleted
End Enum
