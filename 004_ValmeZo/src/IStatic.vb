''' <summary>
''' Marks a class that holds only shared members.
''' </summary>
Public Interface IStatic
End Interface
