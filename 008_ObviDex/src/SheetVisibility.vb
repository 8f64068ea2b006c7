Imports ValmeZo
Imports Sydadex.Sql

''' <summary>
''' The other half of Sheet: its constructor, the names under which the program reads it and its
''' documentation.
''' </summary>
Partial Public Class Sheet
    Implements IDocumentable

    ''' <summary>
    ''' A new sheet shows as a tab, with an empty layout.
    ''' </summary>
    Public Sub New()
        Paneles = New List(Of DataPanel)
        Predicados = New MultiPredicate
        _Layout = New Layout
        IsVisible = True
    End Sub

    <NoSerialize> Public Property Nombre As String
        Get
            Return Name
        End Get
        Set(value As String)
            Name = value
        End Set
    End Property

    ''' <summary>
    ''' Whether the sheet shows as a tab; every change raises IsVisibleChanged.
    ''' </summary>
    <NoSerialize> Public Property EsVisible As Boolean
        Get
            Return IsVisible
        End Get
        Set(value As Boolean)
            IsVisible = value
            RaiseEvent IsVisibleChanged()
        End Set
    End Property

    ''' <summary>
    ''' Shows the sheet, which selects its tab and its node.
    ''' </summary>
    Public Sub SetSelected()
        EsVisible = True
    End Sub

    Public Property Documentation As String Implements ISheet.Documentation

    Public Function IsDocumented() As Boolean Implements IDocumentable.IsDocumented
        Return Documentation.IsNotNullOrEmpty
    End Function

    Public Function ReadDocumentation() As String Implements IDocumentable.ReadDocumentation
        Return Documentation
    End Function

    Public Sub WriteDocumentation(text As String) Implements IDocumentable.WriteDocumentation
        Documentation = text
    End Sub

End Class
