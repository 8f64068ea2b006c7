' Shows every user-facing message as a Krypton message box with the fixed title "Sydadex Classic".
' MensajeBox lets framework code reach Box through IMensajeBox, and Box.Mensaje picks the icon
' from the message's kind. All box-showing members pass through one private helper that also
' restores the mouse cursor. Box also has yes/no and yes/no/cancel questions, a text input whose
' empty and single-space answers carry special meaning, and a helper that fills a Krypton combo
' box with an enum's values.
Imports Sydadex.Framework.General
Imports Sydadex.BI
Imports ComponentFactory.Krypton.Toolkit

Namespace Comun

    Public Class MensajeBox : Implements IMensajeBox

        Public Sub Mensaje(ByVal msg As Sydadex.Framework.General.SydadexMensaje) Implements Sydadex.Framework.General.IMensajeBox.Mensaje
            Box.Mensaje(msg)
        End Sub

    End Class

    ''' <summary>
    ''' The private constructor leaves only the shared members usable.
    ''' </summary>
    Public NotInheritable Class Box

        Private Sub New()
        End Sub

#Region "Emplea este con TryCatch"
        ''' <summary>
        ''' The cursor is saved before the dialog and put back after it closes, so a cursor the
        ''' caller set, such as a wait cursor, is still there afterwards.
        ''' </summary>
        Private Shared Function Mensaje(ByVal texto As String, ByVal buttons As System.Windows.Forms.MessageBoxButtons, ByVal icon As System.Windows.Forms.MessageBoxIcon) As System.Windows.Forms.DialogResult
            Dim c As System.Windows.Forms.Cursor = System.Windows.Forms.Cursor.Current

            ' Every box gets the fixed title "Sydadex Classic", and the trailing line break leaves
            ' an empty line under the text.
            Dim d As DialogResult = KryptonMessageBox.Show(texto & Environment.NewLine, _
                     "Sydadex Classic", buttons, icon)

            System.Windows.Forms.Cursor.Current = c
            Return d
        End Function
#End Region

        Public Shared Sub Mensaje(ByVal msg As Sydadex.Framework.General.SydadexMensaje)

            If msg Is Nothing Then Throw New ArgumentNullException("msg")

            ' EsInfo is tested first, so a message that is both informative and critical shows as
            ' information; anything that is neither shows as a warning.
            If msg.EsInfo Then
                MensajeInfo(msg.Mensaje)
            ElseIf msg.EsCritico Then
                MensajeCritico(msg.Mensaje)
            Else
                MensajeExclamativo(msg.Mensaje)
            End If
        End Sub

        ''' <summary>
        ''' An Information message.
        ''' </summary>
        Public Shared Sub MensajeInfo(ByVal texto As String)
            Mensaje(texto, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

        Public Shared Sub MensajeCritico(ByVal texto As String)
            Mensaje(texto, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub


        Public Shared Sub MensajeCritico(ByVal texto As String, ByVal ex As Exception)

            MensajeCritico(texto)
            ' Exception details appear only when Ctrl is held as the first box closes; a Nothing
            ' exception adds nothing.
            If ex IsNot Nothing And My.Computer.Keyboard.CtrlKeyDown Then MostrarExcepciones(ex)

        End Sub

        Private Shared Sub MostrarExcepciones(ByVal ex As Exception)
            ' One box per exception, from the outermost along the InnerException chain; an
            ' exception wrapping one inner exception gives two boxes, each stating the version of
            ' the assembly holding Box.
            Do While (ex IsNot Nothing)
                Dim sb As New System.Text.StringBuilder
                sb.AppendLine("Excepción: " & ex.GetType.ToString)
                sb.AppendLine("Mensaje: " & ex.Message)
                sb.AppendLine()
                sb.AppendLine(ex.StackTrace)
                sb.AppendLine()
                sb.AppendLine("Versión: " & GetType(Box).Assembly.GetName.Version.ToString)
                sb.AppendLine()
                MensajeCritico(sb.ToString)
                ex = ex.InnerException
            Loop
        End Sub


        Public Shared Sub MensajeExclamativo(ByVal texto As String)
            Mensaje(texto, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Sub

#Region "Diálogos"

#Region "Emplea este con TryCatch"
        ''' <summary>
        ''' Returns the raw result: Yes, No or Cancel.
        ''' </summary>
        Public Shared Function TriQuestion(ByVal texto As String) As System.Windows.Forms.DialogResult
            Return Mensaje(texto, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        End Function
#End Region

        ''' <summary>
        ''' True only for Yes.
        ''' </summary>
        Public Shared Function Question(ByVal texto As String) As Boolean
            Return Mensaje(texto, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes
        End Function

        ''' <remarks>
        ''' Si el usuario pulsa cancelar, devuelve Nothing
        ''' Pero si se devuelve una cadena vacía NO es la misma cadena que nothing (""<>nothing)
        ''' </remarks>
        Public Shared Function InputBox(ByVal prompt As String, ByVal defaultResponse As String) As String
            Dim s As String = BingoInputBox.Show(prompt, "Sydadex Classic", defaultResponse)

            ' VB's = makes Nothing equal to "", so an empty or Nothing answer returns Nothing, a
            ' single space returns "" and any other text comes back as typed.
            If s = "" Then
                Return Nothing
            ElseIf s = " " Then
                Return ""
            Else
                Return s
            End If
        End Function

#End Region

#Region "Proyección a Kripton"
        ''' <summary>
        ''' Adds one EnumItem for each value of t, then selects the item whose Valor gives the same
        ''' string as seleccionado. With no match nothing is selected. seleccionado must not be
        ''' Nothing when t has values, since its ToString is called.
        ''' </summary>
        Friend Shared Sub CargarComboEnum(ByVal c As ComponentFactory.Krypton.Toolkit.KryptonComboBox, ByVal t As Type, ByVal seleccionado As [Enum])
            Dim s As System.Enum = seleccionado
            If c Is Nothing Then Throw New ArgumentNullException("c")
            c.Items.Clear()
            c.Items.AddRange(System.[Enum].GetValues(t).Cast(Of Object).Select(Function(e) CType(e, [Enum])).Select(Of Sydadex.Framework.Reflection.EnumItem)(Function(e As [Enum]) As Sydadex.Framework.Reflection.EnumItem
                                                                                                                                                                Return New Sydadex.Framework.Reflection.EnumItem(e)
                                                                                                                                                            End Function).ToArray)
            c.SelectedItem = c.Items.Cast(Of Sydadex.Framework.Reflection.EnumItem).Where(Function(i As Sydadex.Framework.Reflection.EnumItem) i.Valor.ToString = s.ToString).FirstOrDefault
        End Sub
#End Region

    End Class
End Namespace
