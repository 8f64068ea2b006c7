' Extension methods that move values into and out of an EngineContext. AddParameters and
' AddVariables put variables into the engine: the first takes them from form data, the second from
' an existing sequence. ToExpressionDictionary reads the engine's settings into an
' ExpressionDictionary, using one fixed key per setting. SqlVariables reads every stored key back
' out as an ISqlVariable.
Option Explicit On
Option Infer On
Option Strict On
Imports System.Collections.Generic
Imports Sydadex.Sql

Public Module ExtensionesDeEngineContext

  <Runtime.CompilerServices.Extension>
  Public Sub AddParameters(engine As EngineContext, formData As System.Collections.Specialized.NameValueCollection)

    ' When the form data yields no parameter list (Nothing), no variables are added.
    Dim variables = formData.ParameterListDefinition
    If variables IsNot Nothing Then
      For Each item In variables
        Dim value = formData.GetValue(item)
        engine.AddVariables(item.Name, value)
      Next
    End If

  End Sub

  <Runtime.CompilerServices.Extension>
  Public Sub AddVariables(engine As EngineContext, vars As IEnumerable(Of ISqlVariable))
    For Each item In vars
      engine.AddVariables(item)
    Next
  End Sub

  <Runtime.CompilerServices.Extension>
  Public Function ToExpressionDictionary(engine As IEngineContext) As ExpressionDictionary
    Dim result As New ExpressionDictionary
    ' Only settings that are present get a key, so a consumer must treat a missing key as "not
    ' set". Replacements is also skipped when it is empty, not just when it is Nothing.
    If engine.CatalogFile IsNot Nothing Then result.Add("CatalogFile", engine.CatalogFile.ToExpression())
    If engine.Replacements.IsNotNullOrEmpty Then result.Add("Replacements", engine.Replacements.ToExpression)
    If engine.AmazonKey IsNot Nothing Then result.Add("AmazonKey", engine.AmazonKey.ToExpression)
    If engine.GoogleCalendar IsNot Nothing Then result.Add("GoogleCalendar", engine.GoogleCalendar.ToExpression)
    If engine.DownloadsDirectory IsNot Nothing Then result.Add("DownloadsDirectory", engine.DownloadsDirectory.ToExpression)
    If engine.BakLocation IsNot Nothing Then result.Add("BakLocation", engine.BakLocation.ToExpression)
    If engine.BakDirectory IsNot Nothing Then result.Add("BakDirectory", engine.BakDirectory.ToExpression)
    If engine.Connection IsNot Nothing Then result.Add("Connection", engine.Connection.ToExpression)
    If engine.MailAccount IsNot Nothing Then result.Add("MailAccount", engine.MailAccount.ToExpression)
    Return result
  End Function

  <Runtime.CompilerServices.Extension>
  Public Iterator Function SqlVariables(engine As EngineContext) As IEnumerable(Of ISqlVariable)
    For Each key In engine.Keys
      Dim expression = engine.Item(key)
      ' A key whose stored expression is Nothing still produces a variable, holding the expression
      ' of the text "NULL", so the output has one variable per key.
      If expression Is Nothing Then
        Yield New SqlVariable(key, "NULL".ToExpression)
      Else
        Yield New SqlVariable(key, CreateExpression(expression))
      End If

    Next
  End Function

End Module
