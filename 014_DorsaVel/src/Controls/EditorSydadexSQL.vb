Imports System.Windows.Controls

Namespace Controls
    ''' <summary>
    ''' Text editor of Sydadex SQL: a monospaced text box whose text is also SqlEditorSource (for
    ''' bindings), with a navigable Source, the selection, and the word under a point.
    ''' </summary>
    Public Class EditorSydadexSQL
        Inherits TextBox

        Public Shared ReadOnly SqlEditorSourceProperty As DependencyProperty = DependencyProperty.Register("SqlEditorSource", GetType(String), GetType(EditorSydadexSQL),
            New FrameworkPropertyMetadata(Nothing, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, Sub(d, e) CType(d, EditorSydadexSQL).OnSqlEditorSourceChanged(CStr(e.NewValue))))

        Public Shared ReadOnly AltoFijoProperty As DependencyProperty = DependencyProperty.Register("AltoFijo", GetType(Boolean), GetType(EditorSydadexSQL),
            New PropertyMetadata(False, Sub(d, e) CType(d, EditorSydadexSQL).VerticalScrollBarVisibility = If(CBool(e.NewValue), ScrollBarVisibility.Auto, ScrollBarVisibility.Disabled)))

        Public Sub New()
            AcceptsReturn = True
            AcceptsTab = True
            FontFamily = New FontFamily("Consolas, Courier New")
            HorizontalScrollBarVisibility = ScrollBarVisibility.Auto
            _Source = New EditorSource(Me)
        End Sub

        Public Property SqlEditorSource As String
            Get
                Return CStr(GetValue(SqlEditorSourceProperty))
            End Get
            Set(value As String)
                SetValue(SqlEditorSourceProperty, value)
            End Set
        End Property

        ''' <summary>Keeps the height it is given, scrolling its text, instead of growing with it.</summary>
        Public Property AltoFijo As Boolean
            Get
                Return CBool(GetValue(AltoFijoProperty))
            End Get
            Set(value As Boolean)
                SetValue(AltoFijoProperty, value)
            End Set
        End Property

        Private Sub OnSqlEditorSourceChanged(value As String)
            If Text <> value Then Text = value
        End Sub

        Protected Overrides Sub OnTextChanged(e As TextChangedEventArgs)
            MyBase.OnTextChanged(e)
            If SqlEditorSource <> Text Then SqlEditorSource = Text
        End Sub

        Private ReadOnly _Source As EditorSource
        Public ReadOnly Property Source As EditorSource
            Get
                Return _Source
            End Get
        End Property

        Public ReadOnly Property Selection As EditorSydadexSQL
            Get
                Return Me
            End Get
        End Property

        ''' <summary>Character index at a point of the editor, or -1.</summary>
        Public Function ScreenToText(p As Point) As Integer
            Return GetCharacterIndexFromPoint(p, True)
        End Function

        ''' <summary>The name at a character index: letters, digits, _, ., [ and ].</summary>
        Public Function GetTextAt(index As Integer) As String
            If index < 0 OrElse index >= Text.Length Then Return Nothing
            Dim esDeNombre = Function(c As Char) Char.IsLetterOrDigit(c) OrElse "_.[]".Contains(c)
            Dim inicio = index, fin = index
            While inicio > 0 AndAlso esDeNombre(Text(inicio - 1))
                inicio -= 1
            End While
            While fin < Text.Length AndAlso esDeNombre(Text(fin))
                fin += 1
            End While
            Return Text.Substring(inicio, fin - inicio)
        End Function

        ''' <summary>The editor's text seen as lines, with a caret that moves by column and line.</summary>
        Public Class EditorSource
            Implements Alternet.Editor.Wpf.INavigate

            Private ReadOnly Editor As EditorSydadexSQL

            Public Sub New(editor As EditorSydadexSQL)
                Me.Editor = editor
            End Sub

            ''' <summary>Inserts text at the caret (replacing the selection when replace is True).</summary>
            Public Sub Insert(text As String, replace As Boolean)
                Dim index = Editor.CaretIndex
                If replace Then
                    Editor.SelectedText = text
                Else
                    Editor.Text = Editor.Text.Insert(index, text)
                End If
                Editor.CaretIndex = index + text.Length
            End Sub

            ''' <summary>Caret position: X the column, Y the line; past the end it stays at the end.</summary>
            Public Property Position As System.Drawing.Point Implements Alternet.Editor.Wpf.INavigate.Position
                Get
                    Dim line = Editor.GetLineIndexFromCharacterIndex(Editor.CaretIndex)
                    Return New System.Drawing.Point(Editor.CaretIndex - Editor.GetCharacterIndexFromLineIndex(Math.Max(line, 0)), Math.Max(line, 0))
                End Get
                Set(value As System.Drawing.Point)
                    Dim lines = Editor.Text.Split({vbLf}, StringSplitOptions.None)
                    Dim line = Math.Min(Math.Max(value.Y, 0), lines.Length - 1)
                    Dim index = lines.Take(line).Sum(Function(l) l.Length + 1) + Math.Min(value.X, lines(line).Length)
                    Editor.CaretIndex = Math.Min(index, Editor.Text.Length)
                End Set
            End Property
        End Class

    End Class
End Namespace
