Imports System.Runtime.CompilerServices
Imports Sydadex.Sql
Imports System.Globalization

''' <summary>
''' Métodos de extensión relacionados con culture info
''' </summary>
Public Module ExtensionesDeCultureInfo

    ''' <summary>
    ''' Keyed by culture name. Each dictionary is built once and kept for the life of the
    ''' process.
    ''' </summary>
    Private _DicPalabrasAcentuadas As _
        New StringDictionary(Of StringDictionary(Of String))

    <Extension()>
    Public Function DicPalabrasAcentuadas(language As CultureInfo) As StringDictionary(Of String)

        ' The key is the full culture name, so es-ES and es-MX each build their own copy even
        ' though the lemario is chosen by language only.
        Dim _idioma As String = language.Name

        If Not _DicPalabrasAcentuadas.ContainsKey(_idioma) Then

            Dim _dic As New StringDictionary(Of String)
            Dim _lemario = language.Lemario

            'Añadimos todas palabras del diccionario acentuadas
            For Each _palabra In _lemario

                Dim _sinAcentos = _palabra.SoloLetrasSinAcentos

                'Unicamente la añadimos en caso de que las dos palabras sean distintas. Con ello
                '   ya nos aseguramos también de que solo tengan que ver con caracteres acentuados
                If Not _lemario.Contains(_sinAcentos) And Not _dic.ContainsKey(_sinAcentos) Then _
                    _dic.Add(_sinAcentos, _palabra)

            Next

            _DicPalabrasAcentuadas.Add(_idioma, _dic)

        End If

        'Devolvemos un diccionario de palabras acentuadas en el idioma del sistema
        Return _DicPalabrasAcentuadas(_idioma)

    End Function

    <Extension>
    Public Function Language(culture As CultureInfo) As Languages
        ' Two-letter codes with no matching Languages value fall back to Spanish.
        Return culture.TwoLetterISOLanguageName.ToEnum(Of Languages)(Languages.Spanish)
    End Function
    ''' <summary>
    ''' En función del lenguaje del sistema, devuelve el diccionario de palabras correcto
    ''' </summary>
    <Extension()>
    Public Function Lemario(culture As CultureInfo) As HashSet(Of String)
        Return culture.Language.Lemario
    End Function

    ''' <summary>
    ''' Posiblemente, en el futuro, este método se pueda sustituir por algo más potente, de cliente capaz de analizar
    '''  las expresiones del usuario y darle acentos correctos
    ''' </summary>
    <Extension()>
    Public Function AcentuarSiToca(language As CultureInfo, palabra As String) As String
        ' The dictionary is built before the empty check, so the first call for a culture
        ' builds it even for empty input.
        Dim _DicPalabrasAcentuadas = language.DicPalabrasAcentuadas

        If palabra.IsNullOrEmpty Then Return palabra

        ' Words with no entry come back unchanged.
        If _DicPalabrasAcentuadas.ContainsKey(palabra) Then Return _DicPalabrasAcentuadas(palabra)
        Return palabra

    End Function

    <Extension()>
    Public Function NeutralCultureInfo(cultureInfo As CultureInfo) As CultureInfo

        ' A specific culture maps to its neutral parent by two-letter code, e.g. es-ES to es.
        If cultureInfo.IsNeutralCulture = False Then
            Return CultureInfo.GetCultureInfo(cultureInfo.TwoLetterISOLanguageName)
        Else
            Return cultureInfo
        End If

    End Function

End Module
