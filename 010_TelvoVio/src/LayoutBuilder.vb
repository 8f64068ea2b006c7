Imports System.IO
Imports Sydadex.Sql

Public Class LayoutBuilder

    Public Shared Function Build(templateDirectory As DirectoryInfo, fi As FileInfo) As String
        Dim sb As New System.Text.StringBuilder
        Dim lb = New LayoutBuilder(sb)
        lb.BaseDirectory = templateDirectory
        lb.Read(fi)
        Return sb.ToString
    End Function

    Public Sub New(sb As System.Text.StringBuilder)
        Me.New(New IO.StringWriter(sb))
    End Sub

    Public Sub New(writer As TextWriter)
        Me.Writer = writer
    End Sub

    Public Property BaseDirectory As DirectoryInfo

    Private Sub Read(fi As FileInfo)
        If Me.BaseDirectory Is Nothing Then Throw New NullReferenceException("Es necesario establecer la carpeta de la Template.")

        Dim test As FileInfo = fi
        ' Pushes every file that names a layout, so the stack top ends up as the file closest to
        ' the outermost layout, which is left in test.
        While test.Layout Is Nothing = False
            Stack.Push(test)
            test = Me.BaseDirectory.Combine(test.Layout)
            ' Caps the chain at 50 files, which also stops a cycle of layouts from looping
            ' forever.
            If Stack.Count > 50 Then Throw New FileNotFoundException($"Existen demasiados layouts anidados ({test.FullName})")
        End While

        If test.Exists = False Then Throw New FileNotFoundException($"No existe el layout {test.FullName}")

        ' Stack.ToList enumerates top to bottom, so declarations are merged outermost first and
        ' the starting file last.
        ProcessDeclarationCode(New FileInfo() {test}.Concat(Stack.ToList))
        Process(test)
    End Sub

    Private Sub ProcessDeclarationCode(layouts As IEnumerable(Of FileInfo))
        'Almacenará el código común de todos los layouts en el fichero final
        Dim agregado As Boolean = False

        For Each fl As FileInfo In layouts
            Dim primeraLinea As Boolean = True
            Dim leyendoDeclaraciones As Boolean = False
            For Each line In fl.LinesIgnoringYaml
                If primeraLinea Then
                    ' Only a block whose first line is exactly "@{" counts; other files contribute
                    ' nothing here.
                    If line <> "@{" Then Exit For
                    'Comienza la lectura de las lineas de declaracion
                    primeraLinea = False
                    'La marcamos para que frene la lectura de linea al encontrar la llave de cierre (marca final sin tabulación)
                    leyendoDeclaraciones = True
                    If agregado = False Then
                        'Escribe la 1st line del bloque de declaration en el html
                        WriteLine(line)
                        agregado = True
                    End If
                Else
                    ' Only trailing spaces are trimmed, so a closing brace followed by a tab does
                    ' not end the block.
                    If line.TrimEnd(" ") = "}" Then
                        leyendoDeclaraciones = False
                        Exit For
                    Else
                        'Se lee una linea de declaracion
                        WriteLine(line)
                    End If
                End If
            Next
            If leyendoDeclaraciones Then
                Throw New SydadexException($"El fichero {fl.FullName} tiene declaración de código incorrecta. Se esperaba }}.")
            End If
        Next

        If agregado Then
            WriteLine("}")
        End If
    End Sub


    Private Sub Process(fi As FileInfo)
        ' Reset on every call, so each file, not the whole chain, may hold one @RenderBody.
        Dim yaRenderBody As Boolean = False
        For Each line As String In Me.LinesIgnoringDeclarations(fi)
            'Saca los charactres tabulador y espacio 
            Dim ln = From c In line Where Not c.IsTabOrSpace Select c
            ' Blank lines have no first character and are written unchanged.
            If ln.FirstOrDefault <> "@" Then
                'No es una linea razor (condicional, bucle, etc)
                WriteLine(line)
                Continue For
            End If

            'Opera con una linea que se debe interpretar como codigo Razor (if, for, foreach, etc. den su interior)
            Dim tabulacion = line.GetIdent
            ' The indent stays pushed while an include or inner layout is processed, so all of its
            ' lines inherit it.
            StackTabulaciones.Push(tabulacion)
            line = line.Substring(tabulacion.Length) 'Saca la ident de la tabulación para no confundir al razorParser.

            Dim rule As Rule = PreRazorParser.DoParse(line)
            Select Case True
                Case rule Is Nothing
                    'No era una regla personalizada
                    WriteLine(line)
                Case TypeOf rule Is IncludeRule
                    ApplyIncludeRule(rule)
                Case TypeOf rule Is RenderBodyRule
                    If yaRenderBody Then Throw New SydadexException("Error imprevisto. Todos layouts deben contener una única instrucción @RenderBody()")
                    ApplyRenderBodyRule(rule)
                    yaRenderBody = True
                ' The line of any other rule is dropped from the output.
                Case Else
                    'No hacer nada, otro tipo de regla
            End Select
            StackTabulaciones.Pop()
        Next
    End Sub

    Private ReadOnly Writer As TextWriter
    Private ReadOnly Stack As New Stack(Of FileInfo)
    Private StackTabulaciones As New Stack(Of String)

    Private Sub WriteLine(line As String)
        ' Reverse puts the outermost indent first, and nested indents add up: a tab outside and
        ' two spaces inside give a tab plus two spaces.
        StackTabulaciones.Reverse.ToList.ForEach(Sub(s) Me.Writer.Write(s))
        Me.Writer.WriteLine(line)
    End Sub

    Private Sub ApplyRenderBodyRule(Rule As RenderBodyRule)
        ' A non-zero count is True. When no inner file remains, the marker is written; it must
        ' equal WebpageBuilder.YourContentHere to be replaced by the page content.
        If Me.Stack.Count Then
            Me.Process(Me.Stack.Pop)
        Else
            Me.WriteLine("¬ ¬ ¬ YOUR CONTENT HERE ¬ ¬ ¬")
        End If
    End Sub

    Private Sub ApplyIncludeRule(Rule As IncludeRule)
        Dim filename = Rule.Filename
        ' Included paths resolve from the template folder, not from the including file.
        Dim fl As FileInfo = Me.BaseDirectory.Combine(filename)
        If fl.Exists = False Then Throw New FileNotFoundException($"No existe {fl.FullName}")
        Me.Process(fl)
    End Sub

    Private Iterator Function LinesIgnoringDeclarations(fi As FileInfo) As IEnumerable(Of String)
        'Omite el bloque de declaraciones inicial, que se escribe en ProcessDeclarationCode
        Dim primeraLinea As Boolean = True
        Dim leyendoDeclaraciones As Boolean = False
        For Each line In fi.LinesIgnoringYaml
            ' Only "@{" on the very first line opens a block; a later "@{" line is yielded as
            ' content.
            If primeraLinea And line = "@{" Then
                leyendoDeclaraciones = True
            ElseIf Not leyendoDeclaraciones Then
                Yield line
            ElseIf leyendoDeclaraciones And line.TrimEnd(" "c) = "}" Then
                leyendoDeclaraciones = False
            End If
            primeraLinea = False
        Next
        If leyendoDeclaraciones Then
            Throw New SydadexException($"El fichero {fi.FullName} tiene declaración de código incorrecta. Se esperaba }}.")
        End If
    End Function
End Class
