''' <summary>
''' Stores a value with the seed's hash taken when it is set; IsValid stays true only while the
''' seed's current hash still matches, so StringGuid.Change invalidates it.
''' </summary>
Public Class SeedMemorizer(Of T)
    Private Property Hash As String = String.Empty
    Private Property Seed As ISeed
    Public Sub New(seed As ISeed)
        Me.Seed = seed
    End Sub
    Public Property Value As T
        Get
            Return Me._Value
        End Get
        Set(newValue As T)
            Me._Value = newValue
            Me.Hash = Me.Seed.Hash
        End Set
    End Property
    Private _Value As T
    ReadOnly Property IsValid As Boolean
        Get
            Return Me.Seed.Hash = Me.Hash
        End Get
    End Property
End Class
