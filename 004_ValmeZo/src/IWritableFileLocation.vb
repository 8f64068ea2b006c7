Public Interface IWritableFileLocation
    Sub WriteBytes(bytes() As Byte)
End Interface
