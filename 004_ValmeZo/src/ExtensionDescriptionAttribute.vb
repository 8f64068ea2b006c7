' Works as a description attribute that also parses a "|"-separated list of file patterns. It
' turns that list into a filter string made of the description, the patterns in parentheses, a "|"
' and the patterns again. The constructors pass the description to the base class and then call
' ReadExtensions, which fills every other member.
Imports Sydadex.Sql
Public Class ExtensionDescriptionAttribute
    Inherits DescriptionAttribute
    Public Property Pattern As String

    Public ReadOnly Property ToFilter As String
        Get
            ' For description "Text" and extension "*.txt | *.log" this yields "Text (*.txt,
            ' *.log)|*.txt;*.log".
            Return $"{MyBase.Description} ({ComaSeparatedExtensions})|{SemicolonSeparatedExtensions}"
        End Get
    End Property

    Private ComaSeparatedExtensions As String
    Private SemicolonSeparatedExtensions As String

    ''' <summary>
    ''' Holds a deferred LINQ query over the split string, so each enumeration re-runs Split and
    ''' Trim.
    ''' </summary>
    Private _Extensions As IEnumerable(Of String)

    Friend ReadOnly Property Extensiones As IEnumerable(Of String)
        Get
            Return _Extensions
        End Get
    End Property


    Public Sub New(ByVal description As String, ByVal extension As String)
        MyBase.New(description)
        Me.ReadExtensions(extension)
    End Sub

    Public Sub New(ByVal type As Type, ByVal literalName As String, ByVal extension As String)
        MyBase.New(type, literalName)
        Me.ReadExtensions(extension)
    End Sub

    ''' <summary>
    ''' Pattern takes the first trimmed entry. Every entry must begin with "*.", so "txt|*.csv"
    ''' throws with the description in the message. An empty extension splits into one empty entry,
    ''' becomes Pattern, and then fails that check.
    ''' </summary>
    Private Sub ReadExtensions(ByVal extension As String)
        Me._Extensions = extension.Split("|").Select(Function(s) s.Trim())
        Me.Pattern = Extensiones.First
        Me.ComaSeparatedExtensions = String.Join(", ", Extensiones)
        Me.SemicolonSeparatedExtensions = String.Join(";", Extensiones)
        For Each str As String In Extensiones
            If str.StartsWith("*.") = False Then Throw New SydadexException(String.Format(Language.Literals.BadExtensionDefinitionExceptionMessage, MyBase.Description))
        Next
    End Sub
End Class
