' Represents one translated text in a non-default language, stamped with its creation time. The
' richer constructors chain down to the parameterless one, so every instance gets Date set to Now.
' A default-language translation is rejected.
Option Explicit On
Option Strict On
Imports Sydadex.Sql
Public Class Translation
       Implements ITranslation

       Public Property Language() As Languages Implements ITranslation.Language
       Public Property Translate As String Implements ITranslation.Translate
       Public Property Automatic() As Boolean Implements ITranslation.Automatic
       Public Property Hash() As String Implements ITranslation.Hash
       Public Property [Date]() As Date Implements ITranslation.Date

       Sub New()
           Me.Date = Now
       End Sub

       Sub New(ByVal translated As String, ByVal hash As String, ByVal lang As Languages)
           ' MyClass.New runs this class's parameterless constructor so Date is stamped first.
           MyClass.New()
           Me.Translate = translated
           Me.Hash = hash
           Me.Language = lang
           ' Throws after the fields are set, so no instance for the default language is ever
           ' returned.
           If lang.IsDefaultLanguage Then
               Throw New NotExpectedException
           End If
       End Sub

       Sub New(ByVal item As ICommonBusinessItem, ByVal translated As String, ByVal lang As Languages, ByVal isAutomatic As Boolean)
           ' The hash comes from the item's TranslationHash rather than from the caller.
           MyClass.New(translated, item.TranslationHash, lang)
           Me.Automatic = isAutomatic
       End Sub


   End Class
