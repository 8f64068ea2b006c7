''' <summary>
''' Holds the record of one release run, serialized as JSON, with start and end times, the starting
''' and resulting versions and an expiration date; the constructor fills in the current computer's
''' name.
''' </summary>
<Sydadex.Sql.SDL("RELEASE LOG", Sydadex.Sql.SerializationModes.JSON)> Public Class ReleaseLog

    Public Const Filename As String = "log.txt"
    Public Const MsiSufix As String = "MSI"

    Public Sub New()
        ComputerName = Device.ComputerName
    End Sub

    Property Name As String
    Property StartTime As Date
    Property EndTime As Date
    Property InitialVersion As Version
    Property Version As Version
    Property ComputerName As String
    Property ExpirationDate As Date
End Class
