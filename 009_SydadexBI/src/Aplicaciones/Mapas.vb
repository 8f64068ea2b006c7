' Loads a set of maps and their zones once from a zipped embedded resource and serves them through
' shared lookups. Singleton builds a private instance under a lock. It reads the first zip entry
' as text, skips a header line, then reads lines of the form map id;map name;zone id;zone name,
' creating each Mapa the first time its id appears and attaching zones to it. Two dictionaries
' fill as it goes, maps by numeric id and zones by id across all maps, and each Zona points back
' to its Mapa.
Imports Ionic.Utils.Zip
Imports System.IO
Imports Sydadex.Framework.General

Namespace Aplicaciones

    Public Class Mapas
        Private Sub New()
            'Evita que pueda genere una instancia
        End Sub
        Private Shared _Singleton As Mapas
        Private Shared ReadOnly _Bloqueo As New Object
        Private Shared Function Singleton() As Mapas
            ' The lock makes concurrent first calls build the data only once. The instance is
            ' stored only after the whole file parses, so an exception leaves it unset and the
            ' next call tries again.
            SyncLock _Bloqueo
                If _Singleton Is Nothing Then
                    Dim nuevo As New Mapas
                    Using zip = ZipFile.Read(My.Resources.mapas)
                        Using s As New MemoryStream()
                            zip.Entries.First.Extract(s)
                            s.Position = 0
                            Dim sr As New StreamReader(s, System.Text.Encoding.UTF7)

                            'Ignora la primera línea
                            Dim linea As String = sr.ReadLine

                            'Crea todos los mapas
                            linea = sr.ReadLine
                            While Not linea Is Nothing
                                ' Each line needs at least four fields, and the first must convert
                                ' to Integer. For example, 7;A;Z1;B creates or reuses map 7 named
                                ' A and adds zone Z1 named B to it.
                                Dim linedat = linea.Split(";")
                                Dim idmapa As Integer = linedat.ElementAt(0)
                                Dim nombreMapa As String = linedat.ElementAt(1)
                                Dim idZona As String = linedat.ElementAt(2)
                                Dim nombreZona As String = linedat.ElementAt(3)
                                If Not nuevo.DicMapas.ContainsKey(idmapa) Then nuevo.DicMapas.Add(idmapa, New Mapa(idmapa, nombreMapa))
                                Dim elMapa As Mapa = nuevo.DicMapas(idmapa)
                                ' A map id that appears again with a different name is rejected,
                                ' so every line must give a map's name identically.
                                If elMapa.Nombre <> nombreMapa Then
                                    Throw New SydadexException("Recurso mapa inválido. Nombre Mapa incoherente.")
                                End If
                                Dim laZona As Zona = elMapa.NuevaZona(idZona, nombreZona)
                                ' Zone ids must be unique across the whole file, not only within
                                ' one map, because BuscarZona looks them up without a map.
                                If nuevo.DicZonas.ContainsKey(laZona.Id) Then
                                    Throw New SydadexException("Recurso mapa inválido. Id Zona repetido:" & laZona.Id)
                                Else
                                    nuevo.DicZonas.Add(laZona.Id, laZona)
                                End If

                                linea = sr.ReadLine
                            End While
                        End Using
                    End Using
                    _Singleton = nuevo
                End If
                Return _Singleton
            End SyncLock
        End Function

        Public Shared Function Mapas() As IEnumerable(Of Mapa)
            ' Builds a new list ordered by map id on every call.
            Return Singleton.DicMapas.OrderBy(Function(k) k.Key).Select(Function(d) d.Value).ToList
        End Function
        Public Shared Function BuscarMapa(ByVal nombre As String) As Mapa
            ' Returns the first map, in id order, whose name equals the argument, or Nothing when
            ' none does.
            Return Mapas.Where(Function(m) m.Nombre = nombre).FirstOrDefault
        End Function
        Public Shared Function BuscarZona(ByVal idZona As String) As Zona
            If Singleton.DicZonas.ContainsKey(idZona) Then Return Singleton.DicZonas(idZona)
            Return Nothing
        End Function

        Private DicMapas As New Dictionary(Of Integer, Mapa)
        Private DicZonas As New Dictionary(Of String, Zona)
    End Class
    Public Class Mapa
        Public Property Id As Integer
        Public Property Nombre As String
        Private _Zonas As New List(Of Zona)
        Public Sub New(ByVal id As Integer, ByVal nombre As String)
            Me.Id = id
            Me.Nombre = nombre
        End Sub
        Public Function NuevaZona(ByVal idzona As String, ByVal nombre As String) As Zona
            Dim nueva As New Zona(idzona, nombre)
            Me._Zonas.Add(nueva)
            ' Sets the back reference so that a zone found through BuscarZona can reach its map.
            nueva.Mapa = Me
            Return nueva
        End Function
        Public Function Zonas() As IEnumerable(Of Zona)
            Return _Zonas
        End Function
        Public Overrides Function ToString() As String
            Return Nombre
        End Function
        ''' <summary>
        ''' Returns False for four fixed map names and True for every other map.
        ''' </summary>
        Public Function Mostrar() As Boolean
            Return Not New String() {"Antártida", "España municipios", "España distritos", "España secciones"}.Contains(Me.Nombre)
        End Function
    End Class
    Public Class Zona
        Public Property Id As String
        Public Property Nombre As String
        Public Property Mapa As Mapa
        Public Sub New(ByVal id As String, ByVal nombre As String)
            Me.Id = id
            Me.Nombre = nombre
        End Sub
    End Class
End Namespace
