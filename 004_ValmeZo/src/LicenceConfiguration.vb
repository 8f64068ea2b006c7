''' <summary>
''' The licence saved on this machine (Files.Licence). Saving stores the licence it is given;
''' whether a licence is valid is decided where it is entered, not here.
''' </summary>
Public MustInherit Class LicenceConfiguration
    Implements IStatic

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Nothing when no licence has been saved.
    ''' </summary>
    Public Shared ReadOnly Property Licence As Licence
        Get
            Return Files.Licence.TrySydadexXmlHeader(Of Licence)
        End Get
    End Property

    Public Shared Sub SaveLicence(licence As Licence)
        Files.Licence.SaveObject(Of Licence)(licence)
    End Sub

    Public Shared Sub DeleteLicence()
        If Files.Licence.Exists Then Files.Licence.Delete()
    End Sub
End Class
