' Localized results of checking a file: valid, missing, wrong version or wrong hash. Each
' Description names a Literals key.
Imports ValmeZo.Language
Imports Sydadex.Sql

Namespace Paneles
Public Enum FileHashStatus
    <Description(GetType(Literals), "Correct")> Valid
    <Description(GetType(Literals), "TheFileDoesNotExists")> NotExists
    <Description(GetType(Literals), "TheFileDoesNotHaveTheExpectedVersion")> BadVersion
    <Description(GetType(Literals), "TheFileIsNotAsExpected")> BadHash
End Enum
End Namespace
