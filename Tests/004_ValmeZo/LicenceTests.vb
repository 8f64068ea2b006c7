Imports ValmeZo
Imports Xunit

Public Class LicenceTests

    <Fact>
    Public Sub LicenceCheck_RefusesAKeyThatIsNotAProductKey()
        ' The licence panel asks the licence server only for keys that pass this check.
        Assert.False(Licence.IsValidKeyFormat("ABCD-EFGH-IJKL"))
        Assert.False(Licence.IsValidKeyFormat("ABCD-EFGH-IJKO"))
        Assert.False(Licence.IsValidKeyFormat("ABCD-EFGH"))
    End Sub

End Class
