' Caches one value per file, built by the Constructor delegate, and rebuilds it when the file's
' text changes or the file disappears. Files supplies the current file list, and Pairs looks up
' each file through GetFileValuePair. Enumeration yields only values that are not Nothing.
' ObtenedorDeFiles and Constructor must be set before any enumeration or Item call.
Imports Sydadex.Sql

Public Class FileMemorizer(Of T)
    Implements IEnumerable(Of T)

    Property ObtenedorDeFiles As Func(Of IEnumerable(Of IFileLocation))

    Property Constructor As Func(Of IFileLocation, T)

    ''' <summary>
    ''' Keyed by each file's Localizator, so two locations with the same Localizator share one
    ''' entry.
    ''' </summary>
    Dim Dic As New StringDictionary(Of FileValuePair(Of T))

    Private Function GetFileValuePair(file As IFileLocation) As FileValuePair(Of T)
        Dim dirname = file.Localizator
        If Dic.ContainsKey(dirname) = False Then Dic.Add(dirname, New FileValuePair(Of T)(file))
        Dim fvp = Dic(dirname)
        If fvp.IsValid = False Then
            Dim dato As T
            Try
                dato = Constructor.Invoke(file)
            Catch ex As Exception
                ' With Silenciar left True, a failure is swallowed and dato stays default but is
                ' still stored, so that file is not retried until its text changes.
                If Not Silenciar Then Throw New SydadexException(String.Format(Language.Literals.ReadingErrorParameterBetweenQuotes, file.Localizator), ex)
            End Try
            fvp.Value = dato
        End If
        Return fvp
    End Function

    Public Function Item(file As IFileLocation) As T
        Return GetFileValuePair(file).Value
    End Function

    Property Silenciar As Boolean = True

    Public Function Items() As IEnumerable(Of T)
        Return Pairs.Select(Function(p) p.Value)
    End Function

    Public Function Files() As IEnumerable(Of IFileLocation)
        Return ObtenedorDeFiles.Invoke
    End Function

    Public Iterator Function Pairs() As IEnumerable(Of FileValuePair(Of T))
        For Each file In Files()
            Dim p = GetFileValuePair(file)
            ' Skips files whose value is Nothing, which includes silenced failures when T is a
            ' reference type.
            If p.Value IsNot Nothing Then
                Yield p
            End If
        Next
    End Function

    Public Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
        Return Items.GetEnumerator
    End Function

    Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
        Return Items.GetEnumerator
    End Function


End Class


Public Class FileValuePair(Of T)

    Property HasValue As Boolean

    Dim _File As IFileLocation

    Public ReadOnly Property File As IFileLocation
        Get
            Return _File
        End Get
    End Property

    Dim Text As String

    Public Sub New(file As IFileLocation)
        _File = file
        HasValue = False
    End Sub

    Dim _Data As T
    Public Property Value As T
        Get
            Return _Data
        End Get
        Set(value As T)
            _Data = value
            If File.Exists Then
                Text = File.ReadAllText
            End If
            HasValue = True
        End Set
    End Property

    Public Function IsValid() As Boolean
        ' Re-reads the whole file on every check. For example, an edited file no longer matches
        ' Text, so the next lookup reruns Constructor.
        Return HasValue AndAlso File.Exists AndAlso File.ReadAllText = Text
    End Function

End Class
