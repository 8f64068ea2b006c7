' Stores compiled .NET libraries as encrypted text in BI_LIBRERIAS rows and runs chosen public
' methods from them as add-ins. Libreria decrypts the stored text and loads it as an assembly the
' first time it is needed. It keeps only the methods whose parameters can all be filled from a
' fixed set of connection values and three user arguments, and it invokes one of them by name. The
' loaded assembly and its method list are cached per item, and Guardar discards both when the
' stored text changes. Librerias wraps each table row in a Libreria and creates new rows tied to
' its catalog.
Imports Sydadex.BI.Core
Imports Sydadex.Framework.General

Namespace Catalogos
    <AttMetaClase(TiposBase.Libreria, TiposBase.Librerias)>
    Public NotInheritable Class Libreria
        Inherits ClaseBase

        ''' <summary>
        ''' Icon caches shared by every instance; each one is decoded on its first request and then
        ''' reused.
        ''' </summary>
        Private Shared _IcoLibreriaCargada As Bitmap
        Private Shared _IcoLibreriaError As Bitmap
        Private Shared _IcoLibreria As Bitmap

        ''' <summary>
        ''' The parent set by the constructor is always a Librerias, so the cast holds.
        ''' </summary>
        Public Function Librerias() As Librerias
            Return CType(Padre(), Librerias)
        End Function

        Public Function Catalogo() As Catalogo
            Return Librerias.Catalogo
        End Function

        Friend Function LibreriaRow() As SydadexService.dsBingo.BI_LIBRERIASRow
            Return CType(DataRow, SydadexService.dsBingo.BI_LIBRERIASRow)
        End Function

        ''' <summary>
        ''' The stored library is encrypted text. A null column reads as an empty string, and the
        ''' rest of the class treats the empty string as "no binary".
        ''' </summary>
        Private Property MiLibreria As String
            Get
                If LibreriaRow.IsLIBRERIANull Then
                    Return String.Empty
                Else
                    Return LibreriaRow.LIBRERIA
                End If
            End Get
            Set(value As String)
                LibreriaRow.LIBRERIA = value
            End Set
        End Property

        ''' <summary>
        ''' Arg1 to Arg3 go straight to and from the row. ActualizarDiccionarioParametros copies
        ''' them into the parameter values that are passed to add-in methods.
        ''' </summary>
        Public Property Arg1 As String
            Get
                Return LibreriaRow.ARG1
            End Get
            Set(value As String)
                LibreriaRow.ARG1 = value
            End Set
        End Property

        Public Property Arg2 As String
            Get
                Return LibreriaRow.ARG2
            End Get
            Set(value As String)
                LibreriaRow.ARG2 = value
            End Set
        End Property

        Public Property Arg3 As String
            Get
                Return LibreriaRow.ARG3
            End Get
            Set(value As String)
                LibreriaRow.ARG3 = value
            End Set
        End Property

        ''' <summary>
        ''' The loaded-library icon is the default for the type, whatever the state of this item.
        ''' </summary>
        Public Overrides Function IconoPredeterminado() As Bitmap
            Return IcoLibreriaCargada()
        End Function

        Public Shared Function IcoLibreriaCargada() As Bitmap
            If _IcoLibreriaCargada Is Nothing Then
                ' Embedded image as Base64 text, decoded only while the cache is empty.
                Dim Bin As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAABGdBTUEAALGPC/xhBQAAAAlwSFlzAAAK7wAACu8BfXaKSAAAACt0RVh0Q3JlYXRpb24gVGltZQBGciAyOCBGZWIgMjAwMyAxNDo1MToxMiArMDEwMNRkUxsAAAAHdElNRQfTAwYTLReHLCMsAAACTUlEQVQ4T7XSXUiTURgH8GchMzE3xeWKNGo6bWY0MkixIJBsOXM6WybMrCxYBV0kRGm2NmduTipFyT7crBUIM4eRFX3YmKGhEF0UUURmLnS4SUqpfb3/XoWCeMF204HDuTj/53c+if5Lc1CepE3ydsfjHCa9Sz5Fdjoe/DrtJFC6t0wNwIbGaS2aZ7RYdy/2O10jYXBIFy079KKIuYQS1E4Uon5yFxKdMV+omcKDA2ZTNrptGFPDygI17Egn6CYZaQWdJwk1sf0iRXExJzkW34q5H9ex/EmCI2nQGihBTUANi1+N7O4UHPGUQucuwt5uJaiaXBxA8SBz3I06uFCJlm861H7SwOhTQf9RCdOIEmWvN0LTkwzj0GaEWUI8HGBTZ4avaaYYNeMFOOMvgHFUhVNeJfTD2dj/LG32GB1kogMLL4T0Uz1VcYAMV7r37KQGVb48GEZy54rL32+F/oMCslYxQxaKnPcS17enDpoDKrZ4O0yjuWzPgd67DQavAtIrop9URqHzAvK21W+qR5WoZFdM61yJOEfkdLxN9GNPfyoUd6SgCiqeA8yUT6fpKAdLvi59aWYBsS3Cz775BjbAo0YS0DFylr/Kwhp7DLP28qqxw927mSWW8M8cQHI19rlpOAvUQA//mqygnRVPS6EdSEFhnwz5vQkQ6PkBDrC0JXrANJQJ2Q3R7N+X/w4IG4R3a9/tg6YvCbk9icjplWLRSb6XAyw4x/NIHdGIt0cx7C4O/glYySmuC2MijaFfI/T8CbbYx9PRo+C/9T+SvwA+twldTDWC6QAAAABJRU5ErkJggg=="
                Using ms = New IO.MemoryStream(Convert.FromBase64String(Bin))
                    ' Copying into a new Bitmap detaches the image from the memory stream, which
                    ' is disposed at End Using.
                    _IcoLibreriaCargada = New Bitmap(Image.FromStream(ms))
                End Using
            End If
            Return _IcoLibreriaCargada
        End Function

        Public Shared Function IcoLibreriaError() As Bitmap
            If _IcoLibreriaError Is Nothing Then
                Dim Bin As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAABGdBTUEAALGPC/xhBQAAAAlwSFlzAAAK7wAACu8BfXaKSAAAACt0RVh0Q3JlYXRpb24gVGltZQBGciAyOCBGZWIgMjAwMyAxNDo1MToxMiArMDEwMNRkUxsAAAAHdElNRQfTAwYTLglWDk2MAAACLklEQVQ4T7WS3UuTYRjGr+XE5XT6mrmF2t4pqbOcDmtLLTJqiWnkLCQlsZUpURHsIDzvLPoHgs4GEQzrwKiIgrSPWQ0SSWtlzS+cZppGTkV7rx4PhOAF20kP3EfP7/ld933zAP/jUEbdjMsy9LOtWpmtKYgu5aIj5hzmwRBtPRSl/zp5sYI8W8wfe5JXKCElJgnzkbnkdSu8ephsd5IeG0dsiQsTJuhjEqxBc2bcX2kvI9sc5GkrXyWjM5AKeSANOZ/1yPmaAkkl4074uM/4ePmA+cWYqzC8ekV0cKaYPJXHb2USI5cbGfFUMeLezZdG3FMJZlsOzvKWl7xxjuyoFrPbyaYC0i2T1emkU8v5PJAl4LMt6FEJpk/uneIlsbTWUpFcQjZayfoc8tg2LpQn8ZEedwMGnH8v4c27ZFxTCSbqHeNsKRIzF5IN+SLZQh41ka5U9slapR9I3XCJY7X2ME+IR2st12WRtUbyiERW6hjM0vwOAgkbCkZd1k+s2UpWpTNctJmv5bjF4Pa41QWbhsO5YFc8mtcE3YD7AeBVycIV8gArExkyb/oelOAkoBGwwa+Df3G/xN4MKM937ZgebD6udOrwSyX4UprRRwcYMuHJ35cirWHUU8tJCzgig0PZ4G0tZlSCkFX/VrELQEZ0UkLJOhAwJT2cayrnsHgcEjUoBL54jKsE/dmano9msD8Tyoc0XFgHuhPg79JDuZOAZZ8W86KmbmrwNOZv/S/wD0cWDXviRce/AAAAAElFTkSuQmCC"
                Using ms = New IO.MemoryStream(Convert.FromBase64String(Bin))
                    _IcoLibreriaError = New Bitmap(Image.FromStream(ms))
                End Using
            End If
            Return _IcoLibreriaError
        End Function

        Public Shared Function IcoLibreria() As Bitmap
            If _IcoLibreria Is Nothing Then
                Dim Bin As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAABGdBTUEAALGPC/xhBQAAAAlwSFlzAAAK7wAACu8BfXaKSAAAACt0RVh0Q3JlYXRpb24gVGltZQBGciAyOCBGZWIgMjAwMyAxNDo1MToxMiArMDEwMNRkUxsAAAAHdElNRQfTAwYTLCQh53N7AAACOklEQVQ4T7XSXUhTYRwG8EcNuzD8CMyLKGuQEWKEBJJ1VaQFRTNCiPKmKEuMQueIlYgUJAgrVLyYoWTWEj/W3Gh+Hm3FxspErBzN1fKrYTPDmJPSztPrhRAcsN104M+5OM/7e17O+wL/4xmuhtpZt937znJcHmzaHbLfwfWwexZMiP1gOxoirWTwophTdDcnLQ3pERcWMmHEZv+b8zKXdWQgj/yuput+/EL7DcSEBayEXPdgXZw+R349Q37JZsMltDUVYZtZA5VNB1VPCRIUmLsODz2PErtHG7e+dBh2+pb8+eTMSdJ/iD7LFnq6znLMlk2vZS8fXIVJAYyYsubIRpJ6MqQR7bnkxGHSlyHeKeRIHOe6QXrAJ1rYFYCrcf8Mgyutp8W2c8SiLPJTJulN47wjiQ2FaG8txgXpNl5ZdbilABz1+6Y4pyYnj5DjB8mPotmTJoBkOmqjZXsJ4tf8iS/q0n30HyA/i4Xj6WJSBZIsZiMdVVG/DVqsXxOQalI9nNwlWlM4+jiOg7XRi86qdcvB55H0tYLGK8hbATqLkdN6DUUKrPeu6j0nE9lfGTUrlSFDBCKkm4itL0DL8lACndWQB/Q7Am7rCdlUiqAC6KzYNExfJJ/q0Pv3x6YC5E5Ix/ijD5ztBAPPwGYNvimAjvKY1xwDnTUIDZRhz2qgq3yD7dfbTAZs4HQH6LeKY9RgSgHUF0bYpUqwpwJyWxEurwbMWrSYSyE3a/HTWIx5owYzhnz0hX2t/xX8A+zlSRDkEHDnAAAAAElFTkSuQmCC"
                Using ms = New IO.MemoryStream(Convert.FromBase64String(Bin))
                    _IcoLibreria = New Bitmap(Image.FromStream(ms))
                End Using
            End If
            Return _IcoLibreria
        End Function

        Public Sub New(padre As Librerias, dr As DataRow)
            MyBase.New(padre, dr)
        End Sub

        ''' <summary>
        ''' Returns the decrypted binary, or Nothing when no library is stored. Only
        ''' OutOfMemoryException is caught and reported here; any other error from decryption
        ''' reaches the caller.
        ''' </summary>
        Public Function LibreriaBruto() As Byte()
            If MiLibreria = String.Empty Then Return Nothing
            Try
                Return Sydadex.Framework.Seguridad.Criptografia.DesencriptaBytes(MiLibreria)
            Catch ex As OutOfMemoryException
                BoxBI.Mensaje("Ha ocurrido un error imprevisto al leer la librería.", ex)
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Passing Nothing clears the stored library. The previous encrypted text is kept so the
        ''' method can tell whether the content changed.
        ''' </summary>
        Public Sub Guardar(value As Byte())
            Dim Estado As String = MiLibreria

            If value Is Nothing Then
                MiLibreria = String.Empty
            Else
                MiLibreria = Sydadex.Framework.Seguridad.Criptografia.EncriptaBytes(value)
            End If

            'Liberar assembl si el binario cambia y así obligar a que se vuelvan a obtener los métodos.
            If Estado <> MiLibreria Then
                _Assembly = Nothing
                _MethodsInfos = Nothing
            End If
        End Sub

        ''' <summary>
        ''' Orders methods by declaring type name, then by method name. For example, B.Run, A.Zeta
        ''' and A.Alfa come out as A.Alfa, A.Zeta, B.Run. The FullName() text returned here is what
        ''' Ejecutar matches against.
        ''' </summary>
        Public Function NombreMetodosExistentes() As IEnumerable(Of String)
            Return MethodsInfos.OrderBy(Function(mi As Reflection.MethodInfo)
                                            Return mi.DeclaringType.Name
                                        End Function) _
                                .ThenBy(Function(mi As Reflection.MethodInfo)
                                            Return mi.Name
                                        End Function) _
                                .Select(Function(mi As Reflection.MethodInfo)
                                            Return mi.FullName()
                                        End Function).ToArray()
        End Function

        Private _MethodsInfos As List(Of Reflection.MethodInfo)

        ''' <summary>Obtiene lista con los métodos.</summary>
        Private Function MethodsInfos() As IEnumerable(Of Reflection.MethodInfo)
            'En principio, los métodos pueden cambiar al modificar la librería, pero estos pueden ser editados externamente.

            ActualizarDiccionarioParametros()

            ' With no binary or a failed load, an empty list is returned and nothing is cached, so
            ' a later successful load still builds the list.
            If Assembly() Is Nothing Then Return New List(Of Reflection.MethodInfo)
            If _MethodsInfos Is Nothing Then
                _MethodsInfos = New List(Of Reflection.MethodInfo)

                ' Only public types are scanned. The DeclaringType check keeps methods the type
                ' declares itself and drops inherited ones.
                For Each Tipo As Type In (From tipo1 In Assembly.GetTypes() Where tipo1.IsPublic)
                    _MethodsInfos.AddRange((From metodo As Reflection.MethodInfo In Tipo.GetMethods()
                                            Where EsMetodoAceptable(metodo) AndAlso metodo.DeclaringType Is Tipo))
                Next
            End If

            Return _MethodsInfos
        End Function

        ''' <summary>
        ''' Always holds the same six lower-case keys, so the cached method filter stays valid. Only
        ''' the values are refreshed on each call.
        ''' </summary>
        Private DicParams As New Dictionary(Of String, String)
        ''' <summary>
        ''' Rebuilds the values from the catalog's effective server, the connected user and the
        ''' three arguments. Server and database stay empty when the catalog has no server.
        ''' </summary>
        Public Sub ActualizarDiccionarioParametros()
            Dim Db As String = ""
            Dim Sv As String = ""
            Dim Servidor As Recursos.Servidor = Librerias.Catalogo.Servidor

            If Servidor IsNot Nothing Then
                Db = Servidor.ServidorEfectivo.BaseDeDatos
                Sv = Servidor.ServidorEfectivo.NombreServidor
            End If

            DicParams.Clear()
            DicParams.Add("server", Sv)
            DicParams.Add("database", Db)
            DicParams.Add("user", Repo.NombreUsuarioConectado)
            DicParams.Add("arg1", Arg1)
            DicParams.Add("arg2", Arg2)
            DicParams.Add("arg3", Arg3)
        End Sub

        ''' <summary>
        ''' Accepts only Subs whose every parameter is a String named after one of the dictionary
        ''' keys, in any letter case. For example, Sub Export(Server As String, ARG2 As String)
        ''' passes, while a Function or an Integer parameter fails. A Sub with no parameters passes,
        ''' because TrueForAll is true for an empty list.
        ''' </summary>
        Private Function EsMetodoAceptable(mi As Reflection.MethodInfo) As Boolean
            If mi.ReturnType IsNot GetType(Void) Then Return False

            Dim p As List(Of Reflection.ParameterInfo) = mi.GetParameters().ToList()

            Return p.TrueForAll(Function(x) x.ParameterType Is GetType(String) _
                                            AndAlso DicParams.ContainsKey(x.Name.ToLower()))
        End Function

        ''' <summary>
        ''' Records whether the last load attempt failed, which IconoElemento uses to pick the error
        ''' icon.
        ''' </summary>
        Private AssemblyError As Boolean = False
        Private _Assembly As Reflection.Assembly

        Friend Function TieneAssemblyValido() As Boolean
            Return Assembly IsNot Nothing
        End Function

        Private Function Assembly() As Reflection.Assembly
            ' A load is attempted only when nothing is cached and a binary exists. After a failure
            ' _Assembly stays Nothing, so the next call tries again and reports the error again.
            If _Assembly Is Nothing AndAlso LibreriaBruto() IsNot Nothing Then
                AssemblyError = False

                Try
                    _Assembly = System.Reflection.Assembly.Load(LibreriaBruto())
                Catch ex As BadImageFormatException
                    BoxBI.MensajeCritico("El fichero no tiene el formato de una librería válida.")
                    _Assembly = Nothing
                    AssemblyError = True
                Catch ex As Exception
                    BoxBI.Mensaje("Ha ocurrido un error imprevisto al cargar la librería.", ex)
                    _Assembly = Nothing
                    AssemblyError = True
                End Try

                'Para cargar el representante gráfico
                ActualizarIcono()
            End If
            Return _Assembly
        End Function

        ''' <summary>
        ''' The name must equal the FullName() of an accepted method, as listed by
        ''' NombreMetodosExistentes. An unknown or unacceptable name only shows a message.
        ''' </summary>
        Public Sub Ejecutar(nombreMetodo As String)
            Dim metodo As Reflection.MethodInfo = MethodsInfos.Where(Function(mi) mi.FullName() = nombreMetodo).FirstOrDefault()
            If metodo Is Nothing Then
                BoxBI.MensajeCritico(StringUtils.Format("No existe o no se puede ejecutar la acción '{0}'", nombreMetodo))
                Return
            End If

            Dim Objeto As Object = Nothing
            ' Instance methods need an object. CreateInstance uses the type's parameterless
            ' constructor.
            If Not metodo.IsStatic Then Objeto = Activator.CreateInstance(metodo.DeclaringType) 'Por si hubiera algún método que no sea compartido.

            ' Each argument is resolved by parameter name against the freshly refreshed
            ' dictionary. For example, a parameter named Database receives the effective server's
            ' database name.
            Dim parametros() As String = metodo.GetParameters().Select(Function(p) ValorParametro(p)).ToArray()

            Try
                metodo.Invoke(Objeto, parametros)
            Catch ex As Reflection.TargetInvocationException
                ' Reflection wraps exceptions thrown inside the add-in, so the inner exception is
                ' shown to report the add-in's own error.
                BoxBI.Mensaje("Ha ocurrido un error durante la ejecución del complemento.", ex.InnerException)
            Catch ex As Exception
                BoxBI.Mensaje("Ha ocurrido un error imprevisto durante la ejecución del complemento.", ex)
            End Try
        End Sub

        ''' <summary>
        ''' The lookup lower-cases the name to match the dictionary keys. Nothing is returned only
        ''' for names that are not keys, which the method filter already excludes.
        ''' </summary>
        Private Function ValorParametro(p As Reflection.ParameterInfo) As String
            If DicParams.ContainsKey(p.Name.ToLower()) Then
                Return DicParams.Item(p.Name.ToLower())
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Three states: a cached assembly, a failed load, or not yet loaded (or no binary). This
        ''' reads the field directly, so drawing the icon never triggers a load.
        ''' </summary>
        Public Overrides Function IconoElemento() As Bitmap
            If _Assembly IsNot Nothing Then
                Return IcoLibreriaCargada()
            ElseIf AssemblyError Then
                Return IcoLibreriaError()
            Else
                Return IcoLibreria()
            End If
        End Function

    End Class

    <AttMetaClase(TiposBase.Librerias, TiposBase.Catalogo)>
    Public NotInheritable Class Librerias
        Inherits ClaseBase
        Implements IEnumerable(Of Libreria)

        ''' <summary>
        ''' The collection has no row of its own. Its children come from the BI_LIBRERIAS table, and
        ''' NewClaseHija wraps each child row.
        ''' </summary>
        Public Sub New(padre As Catalogo)
            MyBase.New(padre, Nothing)
            Nombre = "Librerías"

            DefineHijos(Repo.Ds.BI_LIBRERIAS)
        End Sub

        Public Function Catalogo() As Catalogo
            Return CType(Padre(), Catalogo)
        End Function

        Protected Overrides Function NewClaseHija(dr As DataRow) As ClaseBase
            Return New Libreria(Me, dr)
        End Function

        ''' <summary>
        ''' Copies the children into a typed list, so the enumeration works on a snapshot of the
        ''' current children.
        ''' </summary>
        Public Function GetEnumerator() As IEnumerator(Of Libreria) Implements IEnumerable(Of Libreria).GetEnumerator
            Dim lista As New List(Of Libreria)
            For Each [Lib] As Libreria In Hijos()
                lista.Add([Lib])
            Next
            Return lista.GetEnumerator
        End Function

        Public Function GetEnumerator1() As IEnumerator
            Return Hijos.GetEnumerator
        End Function

        Private Function IEnumerable_GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator1()
        End Function


        Public Function NuevaLibreria() As Libreria
            ' The new row gets a fresh id, this collection's catalog id and an empty name. It is
            ' added to the child table before being wrapped, and it starts with no stored library.
            Dim dr As SydadexService.dsBingo.BI_LIBRERIASRow = CType(TablaHijosNewRow(), SydadexService.dsBingo.BI_LIBRERIASRow)

            dr.ID_LIBRERIA = Repo.NuevoId()
            dr.ID_CATALOGO = Catalogo.Id()
            dr.NOMBRE = ""
            TablaHijosRows.Add(dr)

            Return New Libreria(Me, dr)
        End Function

    End Class

End Namespace
