' Wraps one BI_INFORMES data row as a node in a tree of reports and report folders. It exposes the
' row's columns as typed properties and builds the node's child collections. Construction branches
' on the ES_CARPETA flag. Ordinary reports get their own panels, dependencies and a nested
' Informes collection for ad hoc reports. Folders load their child rows as further Informe nodes
' through NewClaseHija, and admit only reports of the same effective application. Freezing, icon
' choice and catalog resolution reach upward through Padre and the enclosing Informes collection,
' and icons come from embedded Base64 image data decoded once into shared bitmaps.
Imports System.Drawing
Imports System.IO
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Core
Imports Sydadex.Framework.General

Namespace Aplicaciones

    <AttMetaClase(TiposBase.Informe, TiposBase.Informes)> _
    Public NotInheritable Class Informe

        Inherits ClaseBase

#Region "iconos"

        ''' <summary>
        ''' Shared icon caches. Each stays Nothing until its Ico function first runs, then holds one
        ''' Bitmap reused by every Informe instance.
        ''' </summary>
        Private Shared _icoInforme16 As Bitmap
        Private Shared _icoInformeAzul As Bitmap
        Private Shared _icoInformeBlanco As Bitmap
        Private Shared _IcoInformeVerde As Bitmap
        Private Shared _IcoInformeAmarillo As Bitmap
        Private Shared _IcoInformeRojo As Bitmap
        Private Shared _IcoCarpetaAzul As Bitmap
        Private Shared _IcoSnowflake As Bitmap
        Private Shared _IcoInformeCandado As Bitmap
        Private Shared _icoInforme As Bitmap
        Private Shared _icoInformeSnow As Bitmap

#End Region

        ''' <summary>
        ''' Returns the ancestor of type Informes found through Ascendiente. Aplicacion,
        ''' AplicacionEfectiva, PanelAdHoc and the creation helpers all route through this
        ''' collection.
        ''' </summary>
        Public Function Informes() As Informes
            Return Ascendiente(TiposBase.Informes)
        End Function

        Public Function Aplicacion() As Aplicacion
            Return Informes.Aplicacion
        End Function

        ''' <summary>
        ''' Private catalog link stored as ID_CATALOGO, and the public Catalogo setter writes
        ''' through it. This getter resolves the id with BuscarPrimo against the BI_CATALOGOS table
        ''' rather than through the application. Assigning Nothing sets the column to null instead
        ''' of storing an id.
        ''' </summary>
        Private Property MiCatalogo() As Catalogo
            Get
                If Not InformeRow.IsID_CATALOGONull Then
                    Return BuscarPrimo(InformeRow.ID_CATALOGO, Repo.Ds.BI_CATALOGOS)
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Catalogo)
                If value Is Nothing Then
                    InformeRow.SetID_CATALOGONull()
                Else
                    InformeRow.ID_CATALOGO = value.Id
                End If
            End Set
        End Property

        ''' <summary>
        ''' Lets callers tell a report placed under a folder (parent Tipo is Informe) from one
        ''' placed directly under its collection.
        ''' </summary>
        Public Function TipoPadre() As TiposBase
            Return Padre.Tipo
        End Function

        ''' <summary>
        ''' Yields the parent only when it is itself an Informe, which per AdmiteElHijo can only be
        ''' a folder. A report whose parent is the Informes collection gets Nothing.
        ''' </summary>
        Public Function InformePadre() As Informe
            If Padre.Tipo = TiposBase.Informe Then
                Return CType(Padre, Informe)
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Keeps only direct children whose Tipo is Informe and skips any other child kinds; deeper
        ''' levels are not included.
        ''' </summary>
        Public Function SubInformes() As IEnumerable(Of Informe)
            Dim ls As New List(Of Informe)
            For Each i As ClaseBase In Hijos()
                If i.Tipo = TiposBase.Informe Then ls.Add(CType(i, Informe))
            Next
            Return ls
        End Function

#Region "datos del informe"

        ''' <summary>
        ''' Typed view of the row passed to the base constructor. Every data property below reads
        ''' and writes this row directly.
        ''' </summary>
        Friend Function InformeRow() As SydadexService.dsBingo.BI_INFORMESRow
            Return DataRow()
        End Function
        ''' <summary>
        ''' A null FECHA_CREACION comes back as Nothing, which for DateTime is DateTime.MinValue, so
        ''' a missing date can't be told apart from that value. The setter never writes null.
        ''' </summary>
        Public Property FechaCreacion() As DateTime
            Get
                If InformeRow.IsFECHA_CREACIONNull Then Return Nothing
                Return InformeRow.FECHA_CREACION
            End Get
            Set(ByVal value As DateTime)
                InformeRow.FECHA_CREACION = value
            End Set
        End Property

        ''' <summary>
        ''' Same null handling as FechaCreacion: a null column reads as DateTime.MinValue.
        ''' </summary>
        Public Property FechaModificacion() As DateTime
            Get
                If InformeRow.IsFECHA_MODIFICACIONNull Then Return Nothing
                Return InformeRow.FECHA_MODIFICACION
            End Get
            Set(ByVal value As DateTime)
                InformeRow.FECHA_MODIFICACION = value
            End Set
        End Property

        ''' <summary>
        ''' Shown in the Presentación category of a property grid. After storing the flag, the
        ''' setter also calls NombreCambiado_Click, which the MostrarBorde setter does not do.
        ''' </summary>
        <System.ComponentModel.Browsable(True),
        System.ComponentModel.Category("Presentación")> _
        Public Property MostrarTitulo() As Boolean
            Get
                Return InformeRow.MOSTRAR_TITULO
            End Get
            Set(ByVal value As Boolean)
                InformeRow.MOSTRAR_TITULO = value
                NombreCambiado_Click()
            End Set
        End Property
        <System.ComponentModel.Browsable(True),
        System.ComponentModel.Category("Presentación")>
        Public Property MostrarBorde() As Boolean
            Get
                Return InformeRow.MOSTRAR_BORDE
            End Get
            Set(ByVal value As Boolean)
                InformeRow.MOSTRAR_BORDE = value
            End Set
        End Property
        ''' <summary>
        ''' Stored as the member name, not the number. The getter only parses strings that exactly
        ''' match a member name, so Enum.Parse never sees bad data. A stored "2", or a name in
        ''' different case, falls back to Abajo even though Enum.Parse would accept it.
        ''' </summary>
        Public Property LocalizacionPestanyas() As LocalizacionPestanas
            Get
                Dim t As System.Type = GetType(LocalizacionPestanas)
                If [Enum].GetNames(t).Contains(InformeRow.LOCALIZACION_PESTANYAS) Then
                    Return CInt([Enum].Parse(t, InformeRow.LOCALIZACION_PESTANYAS))
                Else
                    Return LocalizacionPestanas.Abajo
                End If
            End Get
            Set(ByVal value As LocalizacionPestanas)
                InformeRow.LOCALIZACION_PESTANYAS = value.ToString
            End Set
        End Property

        ''' <summary>
        ''' Free text passed straight to and from the column with no check on its value.
        ''' </summary>
        Public Property TipoDivision() As String
            Get
                Return InformeRow.TIPO_DIVISION
            End Get
            Set(ByVal value As String)
                InformeRow.TIPO_DIVISION = value
            End Set
        End Property

        Public Property ActualizarAutomaticamente() As Boolean
            Get
                Return InformeRow.ACTUALIZAR_AUTOMATICAMENTE
            End Get
            Set(ByVal value As Boolean)
                InformeRow.ACTUALIZAR_AUTOMATICAMENTE = value
            End Set
        End Property

        ''' <summary>
        ''' Only this row's own flag. EstaCongelado combines it with the parent's state and the
        ''' current profile.
        ''' </summary>
        Public Property Congelado() As Boolean
            Get
                Return InformeRow.CONGELADO
            End Get
            Set(ByVal value As Boolean)
                InformeRow.CONGELADO = value
            End Set
        End Property

#End Region

        ''' <summary>
        ''' Each child row becomes an Informe whose padre is this instance, so nested folders and
        ''' reports form the same class tree.
        ''' </summary>
        Protected Overrides Function NewClaseHija(ByVal dr As System.Data.DataRow) As ClaseBase
            Return New Informe(Me, dr)
        End Function

        ''' <summary>
        ''' Reports that are not folders always use IcoInforme16; folders defer to the base class
        ''' default.
        ''' </summary>
        Public Overrides Function IconoPredeterminado() As Bitmap
            If Not EsCarpeta Then Return IcoInforme16()
            Return MyBase.IconoPredeterminado()
        End Function

#Region "iconos base"

        ''' <summary>
        ''' Decodes the embedded Base64 text into an image on the first call and caches it in the
        ''' shared field. Later calls return the same Bitmap instance, so disposing it would affect
        ''' every caller.
        ''' </summary>
        Public Shared Function IcoInforme16() As Bitmap
            If _icoInforme16 Is Nothing Then
                Dim data As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAgY0hSTQAAeiYAAICEAAD6AAAAgOgAAHUwAADqYAAAOpgAABdwnLpRPAAAAf9JREFUOE+Vk99P01AYhjsv9F8z/iVceiUXmhhiAjEx8UKSsWFMBiFmg0Sp4BSIBnQb6xwbW8nc0JGtiLLNtaW/x7rX77STZLaa+CVv0148z3vOaRvhxrOePceN69d+P3Ic2K134SIRjrNkhROEJjd79yY9hcxroQPdGkJjMS/9GAOK4+Wg3MK9aA6ziyXf+udsFXv411TEU9yP72M6M8D0k2JQ8qZwHsoPR4BDyZck3Hn0Hrf5H7i10sPUXGZSks59CwhcAjXbRc90cdRSMZ/I4uH8JmYev8SDmfSkYDPTnhAwWHdcdLVLtPsDfPk5QF0e4mP9DMmdbIhgt3kl8OGRD8sEdh0cntnYb5vYa1lIN5Sg4NW7hifwYLZsgiXZQaNjo/LdgkDwbtPE22MdG1/toIDfrnkCg5oZzJobHYdgG4JkYK9pYItg/vMF1upmUPAiXYVLgp7OmgmmZbPmPINPfHi9doGkqGD5yAgKUvwB9CFw6jXbqBJcaPvwNmuuqUhVVSTKChYrWlCwspZH18JVsyDRgRHM9sxTc0r04VhRxsJhiCCRzEHSRtRso0DL/uA1ax68SvAywfFPfUQpsTDBs+c5es8uwX6zd2DenlUslVXExvBfBU9JIPZHyEgWdk5MbBwbWK1pWKpqiJdUREsKFsaJiyGHyD7N/w37IX8Bm4uo2KVB/o0AAAAASUVORK5CYII="
                Using stream As New MemoryStream(System.Convert.FromBase64String(data))
                    ' A Bitmap built with Image.FromStream needs its stream kept open for the
                    ' image's life. Copying it into a new Bitmap detaches the result from the
                    ' stream, which lets the Using block close it.
                    _icoInforme16 = New Bitmap(Image.FromStream(stream))
                End Using
            End If
            Return _icoInforme16
        End Function

        Public Shared Function IcoInformeAzul() As Bitmap
            If _icoInformeAzul Is Nothing Then
                Dim data As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAJcEhZcwAACxIAAAsSAdLdfvwAAAAGYktHRAD/AP8A/6C9p5MAAAAHdElNRQfdAwcQHjkvYfOfAAABwElEQVQ4T62Q3StDcRzGz5WUcu8lxdhES1wsbG3mJUW4c+lyl679Af4D18qFO+VlY1HaEBFJioS8peWtsTe2cc55PL+zw+ic3chTz/mdc/p9nuf7+0n/JltpCEPObfQ7dtDn2NS9gQHaUbn8ViGtDetbzdXTtI1CCkzfo7YoJFdKmyP6dqO67MYAVeFDUTEzGcHE2CN8vacixKcjv9Vl38pRJpoYv0RLRRiDzXsok2aVcik4qmN5FQpQsnx8qECWjqtIXKtwWVZkHcur076eI35IHEFOk40D6SfgNcKfUQWu2kXoWF7djb8DvuD3VyATBd4eGHDL/1zba/zGgI7GsAbKHFlYgO9Jtr+wXcBsF+PLd4DTEjAGeBpWtRsX4wpnCH43E07d8ArOGc4pTCfw1jMgrWhtAtLMthSBpIAvgJcTTsUpTAM8thXuUDQgxcakWAkmCCbYHCMcO1KR4Xtr9ZwxwG0NQmGrBtBi3NiZqrXGj4FnwtEDTnXII1TNm1xi/TLwJCPLVuHMlW6GpRmUYkhin9+7KtqqZo0BNSUz6G4IwmNbgtsWgJfusPo1e+oW4LYswMXRxVpdPGUM+Jsk6RMAHBafH8xx0QAAAABJRU5ErkJggg=="
                Using stream As New MemoryStream(System.Convert.FromBase64String(data))
                    _icoInformeAzul = New Bitmap(Image.FromStream(stream))
                End Using
            End If
            Return _icoInformeAzul
        End Function

        ''' <summary>
        ''' IconoElemento uses this icon for reports with full control that are not frozen.
        ''' </summary>
        Public Shared Function IcoInformeBlanco() As Bitmap
            If _icoInformeBlanco Is Nothing Then
                Dim data As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAArdEVYdENvcHlyaWdodABDb3B5cmlnaHQgqSAyMDA4LTIwMTEgSU5DT1JTIEdtYkgQjiFPAAABb0lEQVQ4T62RS0sCYRSG/Zn9ghJTcmeal6EW2saCFloaQS0iCkoI6q/USiRqNO+Ol/nmcjrv5zdONGOL6IV35TzPOecz8m8pVZ8JPTh5lM2VH2RTpTvZ5P41uqE+Dwbwb4EgX26sl/wUuK5LDlfYLpmWIwUvrel6SbHypFA/kFiOL/hehfnRjhsK8+MJFiwwTJv6hklNfUhJ7cJVmB/t6F5hy8gTGMYJcylwaLRgycymRLYesoESAPRgi2FMnwmHJrzBcG5TjwXxbC0oKJSXAkCYKmxnBXvTByzoTi3aDhNkDm+lAOuiAKcStmms4N7Moo4UnAUFu8UbKcA0FCsD9CYD/mRYN1iwdxoUJLUrKQCA4l6AeLSugtsMv08ExTIhgp3CpRTgkZa15L0AOwzqE4bHglojQdF0NSjYTNWkoG2IVXWe9sEF+MZgc2DSa29BW+lKUICXTeTPuXW/uTrFufgNjfHjRfn+0H/hb4lEvgB6cj6uKPuMAwAAAABJRU5ErkJggg=="
                Using stream As New MemoryStream(System.Convert.FromBase64String(data))
                    _icoInformeBlanco = New Bitmap(Image.FromStream(stream))
                End Using
            End If
            Return _icoInformeBlanco
        End Function

        Public Shared Function IcoInformeVerde() As Bitmap
            If _IcoInformeVerde Is Nothing Then
                Dim data As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAArdEVYdENvcHlyaWdodABDb3B5cmlnaHQgqSAyMDA4LTIwMTEgSU5DT1JTIEdtYkgQjiFPAAAB60lEQVQ4T62SS09TQRzFZ2Ni1LC2LRZ6aXlaWWAb4jfwC7BkQ+LSuGFFWBhbbAttgiEphoeS4MqlMSGRRQMkRSQ8SqkIWlCp+AJBoLxuezwdJ2nkXjbE05xM7nR+53+mt+K/qSR8BbeeNsI76IF3gO6/CW9fA+1Baac1K/yiSR01V/3ADZylZ0tPIDqELoKiWR03yt1/XR0vKgedPsJgsg8tsdvwDF/TRUDcUci/MgsA8rQOf/w+bBELXL1XIVpFTrSLuworyv3YPOAIWRxjj+s2dpDBWn4ONp8lp7Ci3FGzK5wQ3yX6Dd+xRnwJm1iBM1QOhRVVF62TUF59dMIH2OfsLUIZRqTxCUmub6EFy0wCempkwCGhQ07d59zfRLewQWgV6wRXMcunBVQE7MaA2kfVrJyVdQv+xaM/8VlOzuAdLzDP8m+4MwPtoUlAdbeLlX/IaQV/xQd8wTKBRcJzfJpih3F+E4fmLzUGVEWcnPqRQIp1U1wXFDjNmEnujCGBUbaIweG3GQMqwxqnLspJBa/gNYtPyqlJQgm8YvmXvMgL2B9YTK4QdvJVJTh1SjrNgDTrvscEg2KMHmGX59wdgt3HP9RpXW67hNouF6pCjr8OaqgMOqRdgXJU8IdzdFj5Bqy4eO+CMeB8EuIPId38/zs+hWkAAAAASUVORK5CYII="
                Using stream As New MemoryStream(System.Convert.FromBase64String(data))
                    _IcoInformeVerde = New Bitmap(Image.FromStream(stream))
                End Using
            End If
            Return _IcoInformeVerde
        End Function

        Public Shared Function IcoInformeAmarillo() As Bitmap
            If _IcoInformeAmarillo Is Nothing Then
                Dim data As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAArdEVYdENvcHlyaWdodABDb3B5cmlnaHQgqSAyMDA4LTIwMTEgSU5DT1JTIEdtYkgQjiFPAAABqUlEQVQ4T63R3StDcRgH8JMLK/IySSIUyh/gf3DvxqVLN0qu5KWxLWtj9oJcKKEkLzubvWGzeSlrilJCa4mivLQiSotse3yfObV0zm7kqU9bPef7Pb9fR/i32bUUUWiqhUL2ZgoyWxMFrI1Z2+NVybBB6JAeVZ6QvYHk8wXv9BSbJr++MB0xCZ3S4/IJ2ZQKPuGN7i/slDgdoLi3LRUxCl1S5PfsKBZkIEk30UHat9fTyWIrufqF9KZG6JFiuQla8hW8wgNcwTFlMm4Sh0szUiw32+Z8V0jANZzCHgTJpa8gKZabLXMdljxpSMEHvMAdXEIUguAjp14tL9gcq8UyCRx6hke4hRgcwz64QSSnTqHAb6rBku/Kx+X7xuEMOHwAPliFJRK15fICn7Eay3PgADuCQwgDh1dgDmZJHFEo8BiqsOQA35MFwAtOWAYOT4KVHCOl8oKN0UosPcDHXAN+4xJwcAasYIA+cmiK5QXubAG/aQHm4ee4RNMwAXrohnZaH1bJC9aHVMSncOET8Wdy4lv//KpJ1JWRQ1uCoxfhv4oWewvkBX8bQfgGnKoWo7cqfD0AAAAASUVORK5CYII="
                Using stream As New MemoryStream(System.Convert.FromBase64String(data))
                    _IcoInformeAmarillo = New Bitmap(Image.FromStream(stream))
                End Using
            End If
            Return _IcoInformeAmarillo
        End Function

        Public Shared Function IcoInformeRojo() As Bitmap
            If _IcoInformeRojo Is Nothing Then
                Dim data As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAArdEVYdENvcHlyaWdodABDb3B5cmlnaHQgqSAyMDA4LTIwMTEgSU5DT1JTIEdtYkgQjiFPAAABwUlEQVQ4T62RSS9DURzF70oI4QMQCeWpPjVsCPb2NpaWltY+QONbSEhsWBhrilmKCJEQQ8xibnXUQVXrONe7SfHajTjpea+5ued3/v9W/JsWiwqx2dqCzaZGuJTXpJsbMVNaElsWokNdzayN+jpk09PQIBbzcpIuITrVdbM2au3qutKHdIqPFO4H+uBx9OCkvU1CulTkp9btvwDfdNnrwHJJMbabGjAiRGpKiG4VS8uVDZB84yNB850K4sN/jTnNklSxtFazrZCIAa9BIOIBXu555oPTWgEVS2vFrhtBI8lPEnh/BeIRIOYDwm4geMMzNya0cjNgqUYBEnHDb1GGXxj2s53h0B3gv+L5IwEWM2BBtzHNkeW40rEAEPUazSGOHrgGvGeE3mI80wTzupUAjizbZCj8xJ0fOPYtm2X4AvAcE3yVGTCrV3FvtspAkOMG+JatPga9pwwfAe59gs8wWllmBkzbNO7OVhnwyxDHfT4xWj0HwCPDD7uE7hFQagbM2OUK/KuibJWOXBoOn3MVggKHBO7w99jCiJYBMFyQj+l6G5xcZVK6pgoTuvblcb0SY9UWjFaX8bsF/fm5ZsDfJMQnL7oRAr8wxrgAAAAASUVORK5CYII="
                Using stream As New MemoryStream(System.Convert.FromBase64String(data))
                    _IcoInformeRojo = New Bitmap(Image.FromStream(stream))
                End Using
            End If
            Return _IcoInformeRojo
        End Function

        Public Shared Function IcoCarpetaAzul() As Bitmap
            If _IcoCarpetaAzul Is Nothing Then
                Dim data As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAArdEVYdENvcHlyaWdodABDb3B5cmlnaHQgqSAyMDA4LTIwMTEgSU5DT1JTIEdtYkgQjiFPAAACXklEQVQ4T72ST0iTcRjHHwRzFAR1ykOXIOjmLYroEB0iOlSDIKIIiujQIZNtjtQtfQn/JYqNAouMoYWdMsVKZKQ1aENqouA2/2xOtzk3X/du77/5bn77Cb+DeYgu9YH39Lyfz/McfvT/aMt6SBAVcqY1akhskmOllU/+gqc4ZOqQtiJSESm1hFW5BHq4LPHpLgZhon7sIzeO0CvUUKfmoZbcAgsUdwWi3NiFG+H9Ls043KMUjr/V5K6AIY/FDDUkFqEYJciGgRUWIls0zw1GY/4AdW4do26cpg59I5wtYSpThDdloG1SR5NPh92r48ZHFbG8gSXJYIGIzG3Go0SchDWUPcmCnYuuQBGCT2OiBne4gN5gAT2zBVRPaPi2uonodsASUbjNaIgPXBiQoG4Be9ol+FNFTCR1DEV1vJnX8TKoo3taR/NPDfe/KPAnCyyw+FvgMjmSmM0B5a1ZeOMG3jP5dVjFsxkV7QEVjZMqbN8V3PycQ/+MDKqZ17jNaBFNVJfItvp1mFjAs7QJ17SC5h8K6v0yarwy7o7LuOXJ4/ZYFucH1kAPQjq3OUK+70SvCFPLOkYWC7D7ZNybyDEph6ujOVwayePi8AbMIyJOuZOg6uCOC7YRJHO5M4byxxm8mFJwnW0yf2LbhiWcGZJw8t06jj5P4KAQYeeHWGD2Kzc5Ans89kWNnKu4Miji7NAGqvoyqOxOoMIZBVkX2ONJRcmedrHvHNnGK7i5g7rUKNkj2Nu0hLI6tsm6UKL6tI8cYj016lX8rz9QG79GlnCarHMfyDJ3h2qlSj75VxD9AhV7r5FQip6FAAAAAElFTkSuQmCC"
                Using stream As New MemoryStream(System.Convert.FromBase64String(data))
                    _IcoCarpetaAzul = New Bitmap(Image.FromStream(stream))
                End Using
            End If
            Return _IcoCarpetaAzul
        End Function

        Public Shared Function IcoSnowflake() As Bitmap
            If _IcoSnowflake Is Nothing Then
                Dim data As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAArdEVYdENvcHlyaWdodABDb3B5cmlnaHQgqSAyMDA4LTIwMTEgSU5DT1JTIEdtYkgQjiFPAAACqElEQVQ4T62S30uTURjHH7HZzS5Cd9GCxAipvJUo+gOiuozu6iqIgoKiICwILMksndvccv6eM2pG5jQt8aIfZplQ0jJlTt1P26ZO3V7f/fTdzrez8V5I3fqFw/vlec/nnO/zcGhn1Y7D1IITed+NKmXHVkzZloxRG27ma8bUcTImKvL+P2mwS90jOW6MS4wM2R5qyvQ/+gk8mGIgTbSXdKnua2OJrLo17KTrQYVMbVM7LvbMZRFJA4MeCaqOBJ7OMOimGYpbBPbKlcE6/2edS4Lq1y/JlKwXKC40Sd497Qk8c2QwsQLYPLmDGGxuhj43MMlrVmcaJcYVFGiX/fQwrpJpLn1aYw8zWDhMjVFUWgVofzF8WwYm+DLwJMesUdCTVXTOpDAd5vtqPDqZJio2by35RYZAHLCvA6cHRBwwi/CKgGcTKOvaxElbHFNhIJTgi+9T6ZeCMs6lSx4kXXzk8ocU+xhgGPEDFicQ5T1vpICuOeCdDxgLAdfebzKq849S9WK5THM1xfeRNtZ7YTTJPvEDcj03z3I4CazxG3O+n8/kcwA4/zbK6L7XSjWzapkmUnUm/a4oQ5BHy8U8OySi3CzAJQDzfB0yR3BuOAb7GrDKE3mELEq0Xo+Mc2nFVscGw0unhILGNVRYBBh+Z/GFD3A8COinszjSHUFhQxD9C2ksRPgQqxebZZrLBLXSJKwWGaLodEj4wVNYXcBr3kof/+b8FB9u12wKinoflFrfMtX69sq0rFZcHfRkEOYRbe4M9reF8zdr7BmUmkJ4w99EROJvYz4Bqgtfkalteo7dZRbRWzWRYtSUHKTawPDd78DtSfC4rgHe5tC9r3FW2rzkJq1QJFP/yCAdJWP2VN7rxTsKTUhQaP4I9Dh0K19r2DhD2nBl3u+MiP4CYD4CSbERLHwAAAAASUVORK5CYII="
                Using stream As New MemoryStream(System.Convert.FromBase64String(data))
                    _IcoSnowflake = New Bitmap(Image.FromStream(stream))
                End Using
            End If
            Return _IcoSnowflake
        End Function

        ''' <summary>
        ''' IconoElemento uses this icon for any report whose profile is not ControlTotal.
        ''' </summary>
        Public Shared Function IcoInformeCandado() As Bitmap
            If _IcoInformeCandado Is Nothing Then
                Dim data As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAArdEVYdENvcHlyaWdodABDb3B5cmlnaHQgqSAyMDA4LTIwMTEgSU5DT1JTIEdtYkgQjiFPAAACIUlEQVQ4T62P309SUQDHz3NP6EPzsXroobVe23rpP6gntzabL7kaC3e1h2hNhRCD2qIf0HCZuvVjxqgQNWEQ/sCAVUrpg2YXZNJGF5fLQiV+XL6de+5RNpq91Hf7bOyMz+eeQ/7brL1+KHTbxxidtmGG3vqc0WYaUjjD//7nFPlvUwJdNu/ekdpApVKBTCmWKyiUZBZYTm/tHbE4fVytTomUZDXwxBPD+OQCQ/nNteqMd7xcq24nsJX/hWcvfLh7fxDWW04MPB2pcK06420Pk2bjKbyfSyH6bgVT0RUsfMripTcEg9kO92gYzgEXtMI16HS6eq6q2wkoX2Xvp18u0ff/3Myj52Yv1r7nsJEvY327DG37dZw63XiCq+oMNjUwFUlgkhJ6IyIWT2N2fgnCZQcS6Qv4kmxBIdOMFp0ZQtORs1xVd/WGmwVmYiLClImISK8vIRk4DO05ARufG4FvTUDmOC4JzRjSkx9cVXfF4mIBRZ6OinhNbzC/JCHkaIAsnURueT+2PzRgPbQPSReB16yRuaquzfiYBYIzIgIUf1hEfFFC0HGQnnZSCJAiKEYJvo4RDHfXBATDIxZ4FU5yEphbzCJoP0BPO4ASDSQJChGCzCiBpzZwXt/HAtnN4i5SrkhvcIiemig0sEogvyVY89En9NQVuKruYkcfWrv6KQ938U9/xMS4A4EHR+G/p8GIRQOPqQ5uQz0GW8kxrv7LCPkNXrogd4Rp2nAAAAAASUVORK5CYII="
                Using stream As New MemoryStream(System.Convert.FromBase64String(data))
                    _IcoInformeCandado = New Bitmap(Image.FromStream(stream))
                End Using
            End If
            Return _IcoInformeCandado
        End Function

        ''' <summary>
        ''' IconoElemento uses this icon for frozen reports that have full control.
        ''' </summary>
        Public Shared Function IcoInforme() As Bitmap
            If _icoInforme Is Nothing Then
                Dim data As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAArdEVYdENvcHlyaWdodABDb3B5cmlnaHQgqSAyMDA4LTIwMTEgSU5DT1JTIEdtYkgQjiFPAAABr0lEQVQ4T62RWy8DURSF+zP9AoSKvrm1NDzgpSQe3CoSIhRFqahp9aYqcXvXcwwRoYS61aXTdpZ9jmHElAexku9pZn177xnbv6VnKARB10BQ4vIsSZp65iWOzmlBlfG6NaL8W4Sg3RP4WfJdoOs6yoRW0lEolqXg8PTpZ0n34JpRNSMkxbIp+IpRM+PuDxg1Mx+CVxLkCyXk8gWcZO/gcI/rRs2Mu29RlvYOjrG7f4z0jop4WoWSUhFMqPBHVcwRuecSGpzeChsYAjFV3k+Ti3S/mP6slfFIG9y9lHBDArtz1Cro8LwL4lscMWIjxbCeZAjGGBY3GGYVBl/4CNdPRdRXErT2zknB5jZDkohuGYL4u8AnBBGOKykYsQqau31SIMqJNEOENlhLMCzTBv4Iw4ySwXSYI5snQduwVeBwT0pBeJNBIUI0feVj/XAGUyFineP8UUNdawVBY8eEFKwmjww4AjGOhSin2zmmFI5J4vReQ23LkFVQ3TQqBZd57ZMsTbsgzh80nFHx5LaAzM0raloGrQLxZRvaxwivicsLOyGeCero49XS/RX/wt9is70BV0wikaeGNMIAAAAASUVORK5CYII="
                Using stream As New MemoryStream(System.Convert.FromBase64String(data))
                    _icoInforme = New Bitmap(Image.FromStream(stream))

                End Using
            End If
            Return _icoInforme
        End Function

        Public Shared Function IcoInformeSnow() As Bitmap
            If _icoInformeSnow Is Nothing Then
                Dim data As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAJcEhZcwAADsMAAA7DAcdvqGQAAAArdEVYdENvcHlyaWdodABDb3B5cmlnaHQgqSAyMDA4LTIwMTEgSU5DT1JTIEdtYkgQjiFPAAAAtklEQVQ4T6XPTQ6CMBAFYC/sIbygKzcaF0gMViOIUpD+jtPGFg1pEfuSl1kUvmkXkBgPLFf7ya43h/fXQ76AWEJIENBag8JyqYEJZc+3eTtCojcwiFAD8FmXn4AeAcokVJRBRuo44DaEWnXSTpcRYLba9+Nmge832zuuoMEb1E8J5RRgZqzXVtjpMhu4pAKEJgJFw+10mQ3k9wngTLkvwW0nbPHgcMQfsxuDXdmHgTl18cB/AXgBlJyBPIhxHsoAAAAASUVORK5CYII="
                Using stream As New MemoryStream(System.Convert.FromBase64String(data))
                    _icoInformeSnow = New Bitmap(Image.FromStream(stream))

                End Using
            End If
            Return _icoInformeSnow
        End Function

#End Region

        ''' <summary>
        ''' The constructor creates these three collections only for non-folder reports. For folders
        ''' they remain Nothing, so PanelesBase, InformesAdHoc and NuevoInformeAdHoc apply to
        ''' reports only.
        ''' </summary>
        Public Property Dependencias() As Dependencias
        Public Property Paneles() As Paneles
        Public Property CarpetaInformesAdHoc() As Informes
        ''' <summary>
        ''' Auto-property with no column behind it, so the value lives only on this instance.
        ''' </summary>
        Public Property VerDependencias() As Boolean
        ''' <summary>
        ''' Created for both reports and folders; PermisosDefinidos hands it to the base class.
        ''' </summary>
        Public Property Permisos() As Permisos

        ''' <summary>
        ''' MyBase.New must run first, because EsCarpeta reads the row it stores. Permisos is
        ''' assigned before ActualizarIcono because PermisosDefinidos returns that field. Every
        ''' descendant report then refreshes its icon, since IconoElemento depends on EstaCongelado,
        ''' which takes the parent's state into account.
        ''' </summary>
        Public Sub New(ByVal padre As Object, ByVal dr As System.Data.DataRow)
            MyBase.new(padre, dr)
            If Not EsCarpeta Then
                Paneles = New Paneles(Me)
                Dependencias = New Dependencias(Me)
                CarpetaInformesAdHoc = New Informes(Me)
            Else
                ' Folders hold no panels. Their children are built from rows of the BI_INFORMES
                ' table.
                DefineHijos(Repo.Ds.BI_INFORMES)
            End If
            Permisos = New Permisos(Me)
            ActualizarIcono()
            DescendientesTipo(TiposBase.Informe).ToList.ForEach( _
                Sub(i As ClaseBase)
                    i.ActualizarIcono()
                End Sub)
        End Sub

        ''' <summary>
        ''' A node counts as frozen when its parent is, when its own Congelado flag is set, or when
        ''' it is not a folder and the profile is not ControlTotal; folders skip the profile test.
        ''' When the parent is an Informe, the parent check recurses upward. Or and And evaluate
        ''' both operands, so both sides are always read.
        ''' </summary>
        Public Overrides Function EstaCongelado() As Boolean
            If Padre.EstaCongelado Or Congelado Then Return True
            If Not EsCarpeta And Not Perfil = PerfilesPredeterminados.ControlTotal Then Return True
            Return False
        End Function

        ''' <summary>
        ''' Depth-first search that stops at the first frozen node. It returns True if this node or
        ''' any report below it is frozen, and checking the node itself first avoids walking its
        ''' subtree.
        ''' </summary>
        Public Function TieneSubInformesCongelados() As Boolean
            If EstaCongelado Then Return True
            For Each i As Informe In SubInformes()
                If i.TieneSubInformesCongelados() Then Return True
            Next
            Return False
        End Function

        Protected Overrides Function PermisosDefinidos() As Permisos
            Return Permisos
        End Function

        ''' <summary>
        ''' Icon precedence: folders use the base icon. A report without ControlTotal gets
        ''' IcoInformeCandado before the frozen test, and such reports are always frozen, so
        ''' IcoInforme only appears for frozen reports that have full control. All others get
        ''' IcoInformeBlanco.
        ''' </summary>
        Public Overrides Function IconoElemento() As Bitmap
            If EsCarpeta Then Return MyBase.IconoElemento
            If Not Perfil() = PerfilesPredeterminados.ControlTotal Then Return IcoInformeCandado()
            If EstaCongelado() Then Return IcoInforme()
            Return IcoInformeBlanco()
        End Function

        ''' <summary>
        ''' The default 637 x 515 has an area of 637 * 515 = 328055, exactly the setter's threshold,
        ''' so the default is the smallest area accepted.
        ''' </summary>
        Private _size As New Size(637, 515)
        Public Property Size() As Size
            Get
                Return _size
            End Get
            Set(ByVal value As Size)
                ' Sizes with a smaller area are silently dropped and the previous size is kept.
                ' For example, 600 x 500 = 300000 is ignored, while 700 x 480 = 336000 is stored
                ' even though it is shorter than the default.
                If value.Height * value.Width < 328055 Then Return
                _size = value
            End Set
        End Property

        ''' <summary>
        ''' Ad hoc reports are the report children of the nested Informes collection built in the
        ''' constructor.
        ''' </summary>
        Public Function InformesAdHoc() As IEnumerable(Of Informe)
            Return CarpetaInformesAdHoc.SubInformes()
        End Function

        ''' <summary>
        ''' Only meaningful when this report sits in an ad hoc collection. It prefers the base panel
        ''' flagged by EsPanelAdHocPrinicpal, falls back to the first base panel, and yields Nothing
        ''' when there are no base panels.
        ''' </summary>
        Public Function PanelAdHocPrincipal() As Panel
            If Not Informes.EsAdHoc Then Return Nothing
            Dim p As Panel = Me.PanelesBase.Where( _
                Function(i As Panel) i.EsPanelAdHocPrinicpal()) _
                .FirstOrDefault
            If p Is Nothing Then p = Me.PanelesBase.FirstOrDefault()
            Return p
        End Function

#Region "funciones directas"

        ''' <summary>
        ''' Both helpers delegate to the enclosing Informes collection, passing this node as parent
        ''' and the folder flag. The ClaseBase result is converted to Informe on return.
        ''' </summary>
        Public Function NuevaCarpeta() As Informe
            Dim c As ClaseBase = Informes.NuevoInforme(Me, True)
            Return c
        End Function

        Public Function NuevoInforme() As Informe
            Dim c As ClaseBase = Informes.NuevoInforme(Me, False)
            Return c
        End Function

        ''' <summary>
        ''' The new report goes into this report's own ad hoc collection, not alongside it.
        ''' </summary>
        Public Function NuevoInformeAdHoc() As Informe
            Return CarpetaInformesAdHoc.NuevoInforme()
        End Function

#End Region

        ''' <summary>
        ''' Gathers the effective catalog plus the catalog of each base panel that has one, then
        ''' removes repeats with Distinct. Example: effective catalog A with panels using A, B and
        ''' none gives {A, B}.
        ''' </summary>
        Public Function CatalogosNecesarios() As IEnumerable(Of Catalogo)
            Dim ls As New List(Of Catalogo)
            If Not CatalogoEfectivo() Is Nothing Then ls.Add(CatalogoEfectivo)
            ls.AddRange((From p As Panel In PanelesBase() Select p, cat = p.Catalogo Where Not cat Is Nothing).Select(Function(a) a.cat))
            Return ls.Distinct.ToList
        End Function

#Region "salvar"

        ''' <summary>
        ''' A report whose parent is the Informes collection can always be saved. One under a folder
        ''' whose row is still in the Added state cannot, so the parent must be saved first.
        ''' </summary>
        Public Function SePuedeGuardar() As Boolean
            If Padre Is Informes() Then Return True
            If Padre.DataRow.RowState = DataRowState.Added Then Return False
            Return True
        End Function

#End Region

        ''' <summary>
        ''' Filters all panels down to those marked EsBase and materialises them into a list.
        ''' </summary>
        Public Function PanelesBase() As IEnumerable(Of Panel)
            Return Paneles.TodosLosPaneles.Where(Function(p As Panel) p.EsBase()).ToList
        End Function

        ''' <summary>
        ''' Reports the directly assigned Catalogo, not CatalogoEfectivo, as the related object.
        ''' </summary>
        Public Overrides Function Relacionados() As System.Collections.Generic.IEnumerable(Of Core.ClaseBase)
            Return New ClaseBase() {Catalogo}
        End Function

        ''' <summary>
        ''' Throws on Nothing. It rejects the child unless this node is a folder and the candidate
        ''' is an Informe. The base rule must then also hold, and both must share the same
        ''' AplicacionEfectiva instance, compared by reference with Is.
        ''' </summary>
        Default Public Overrides ReadOnly Property AdmiteElHijo(ByVal h As ClaseBase) As Boolean
            Get
                If h Is Nothing Then Throw New SydadexArgumentoNulo("h")
                If Not (EsCarpeta And h.Tipo = TiposBase.Informe) Then Return False
                Return MyBase.AdmiteElHijo(h) And CType(h, Informe).AplicacionEfectiva Is AplicacionEfectiva
            End Get
        End Property

        ''' <summary>
        ''' Delegates to the enclosing collection, so all reports in one Informes share the answer.
        ''' </summary>
        Public Function AplicacionEfectiva() As Aplicacion
            Return Informes.AplicacionEfectiva()
        End Function

        ''' <summary>
        ''' Read straight from ES_CARPETA. The constructor branches on it once, so changing the
        ''' column later does not rebuild panels or children.
        ''' </summary>
        Public Overrides ReadOnly Property EsCarpeta() As Boolean
            Get
                Return InformeRow.ES_CARPETA
            End Get
        End Property

        ''' <summary>
        ''' Falls back to the effective application's catalog when the report has none of its own.
        ''' </summary>
        Public Function CatalogoEfectivo() As Catalogo
            If Catalogo Is Nothing Then Return AplicacionEfectiva.Catalogo Else Return Catalogo
        End Function

        ''' <summary>
        ''' Raised by the Catalogo setter after the id is written, so handlers see the new value.
        ''' </summary>
        Friend Event CatalogoCambiado(ByVal sender As Object, ByVal e As SydadexBaseEventArgs)

        ''' <summary>
        ''' The getter resolves the stored id through AplicacionEfectiva.BuscarCatalogo, unlike
        ''' MiCatalogo, which searches BI_CATALOGOS with BuscarPrimo. A null id gives Nothing.
        ''' </summary>
        Public Property Catalogo() As Catalogo
            Get
                If Not InformeRow.IsID_CATALOGONull Then
                    Return AplicacionEfectiva.BuscarCatalogo(InformeRow.ID_CATALOGO)
                Else
                    Return Nothing
                End If

            End Get
            Set(ByVal value As Catalogo)
                MiCatalogo = value
                RaiseEvent CatalogoCambiado(Me, New SydadexBaseEventArgs(Me))
            End Set
        End Property
        ''' <summary>
        ''' Resolves only for reports in an ad hoc collection. The stored ID_PANEL_AD_HOC is matched
        ''' against the base panels of the report that owns that collection (Informes.Padre). It
        ''' returns Nothing when the collection is not ad hoc, when the id is null, or when no base
        ''' panel has that id.
        ''' </summary>
        Public Property PanelAdHoc() As Panel
            Get
                If Not Informes().EsAdHoc Then Return Nothing
                Dim infpadre As Informe = Informes.Padre
                If InformeRow.IsID_PANEL_AD_HOCNull Then Return Nothing
                For Each p As Panel In infpadre.PanelesBase
                    If p.Id = InformeRow.ID_PANEL_AD_HOC Then Return p
                Next
                Return Nothing
            End Get
            Set(ByVal value As Panel)
                ' The setter stores any panel's id without the getter's checks; assigning Nothing
                ' sets the column to null.
                If value Is Nothing Then
                    InformeRow.SetID_PANEL_AD_HOCNull()
                    Return
                End If
                InformeRow.ID_PANEL_AD_HOC = value.Id
            End Set
        End Property

    End Class

End Namespace
