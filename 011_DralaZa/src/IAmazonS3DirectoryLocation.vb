Public Interface IAmazonS3DirectoryLocation
    ReadOnly Property DirectoryName As String
End Interface
