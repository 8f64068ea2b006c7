' Turns a special-folder value into a DirectoryInfo for its path. It returns Nothing when
' GetFolderPath returns Nothing.
Option Explicit On
Option Infer On
Option Strict On
Imports System
Imports System.Runtime.CompilerServices
Imports System.IO
Imports Sydadex.Sql

Public Module ExtensionesDeEnviroment

  <Extension>
  Public Function ToDirectoryInfo(specialDirectory As Environment.SpecialFolder) As IO.DirectoryInfo
    Dim path As String = Environment.GetFolderPath(specialDirectory)
    If path Is Nothing Then Return Nothing
    Return Sydadex.Sql.ExtensionesDeString.ToDirectoryInfo(path)
  End Function

End Module
