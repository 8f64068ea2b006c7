' Lets the user choose a .NET format string through two lists. ListFormatos picks a category, and
' Lista shows sample values rendered in each format of that category, with each entry carrying its
' format string. DicFormatosDisponibles maps category names to a format prefix. Changing the
' category rebuilds Lista. Reading Formato returns the selected entry's string. Setting Formato
' picks the category from the value's first letter and then selects the matching entry.
Namespace Catalogos
Partial Class TabFormatoNumero
    Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' Pairs the text displayed in the list, returned by ToString, with the format string that
    ''' produced it, held in Cadena.
    ''' </summary>
    Public Class CadenaConFormato
        Private s As String
        ''' <summary>
        ''' Stores the text unchanged; it is used for the plain-text entry, whose format is empty.
        ''' </summary>
        Public Sub New(ByVal Texto As String, ByVal Format As String)
            Me.Cadena = Format
            s = Texto
        End Sub
        Public Sub New(ByVal Num As Double, ByVal Format As String)
            Me.s = Num.ToString(Format)
            Me.Cadena = Format
        End Sub
        Public Sub New(ByVal d As Date, ByVal Format As String)
            Me.s = d.ToString(Format)
            Me.Cadena = Format
        End Sub

        Public Property Cadena As String

        Public Overrides Function ToString() As String
            Return s
        End Function
    End Class
    ''' <summary>
    ''' The field initializer creates the dictionary before this body runs. Setting
    ''' ListFormatos.SelectedIndex to 0 raises its change handler, which fills Lista, so
    ''' Lista.SelectedIndex = 0 only works after that line; on an empty Lista it would throw.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Keys are the category names shown to the user and values are format prefixes: "" means
        ' plain text, and "D" stands for the whole date family.
        DicFormatosDisponibles.Add("Sin formato", "")
        DicFormatosDisponibles.Add("Número", "N")
        DicFormatosDisponibles.Add("Porcentaje", "P")
        DicFormatosDisponibles.Add("Fecha y hora", "D")
        DicFormatosDisponibles.Add("Moneda", "C")
        DicFormatosDisponibles.Add("Científico", "E")
        Me.ListFormatos.Items.Clear()
        For Each i As String In DicFormatosDisponibles.Keys
            Me.ListFormatos.Items.Add(i)
        Next
        ListFormatos.SelectedIndex = 0
        Lista.SelectedIndex = 0

    End Sub
    Dim DicFormatosDisponibles As New Dictionary(Of String, String)
    ''' <summary>
    ''' Keeps the previous index so a numeric category change keeps the same precision; for example,
    ''' "N2" at index 2 becomes "P2" when switching to Porcentaje.
    ''' </summary>
    Private Sub ListFormatos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListFormatos.SelectedIndexChanged
        Dim SelIndEx As Integer = Me.Lista.SelectedIndex
        Lista.Items.Clear()
        Select Case Me.DicFormatosDisponibles.Item(CStr(Me.ListFormatos.SelectedItem))
            Case ""
                Lista.Items.Add(New CadenaConFormato("Texto sin formato", ""))
                Lista.SelectedIndex = 0
                Exit Sub
            Case "D" 'fecha y hora
                ' Samples use the current time, so their text changes between runs while the
                ' format strings stay fixed.
                Dim dt As Date = Date.Now
                Lista.Items.Add(New CadenaConFormato(dt, "d"))
                Lista.Items.Add(New CadenaConFormato(dt, "D"))
                Lista.Items.Add(New CadenaConFormato(dt, "f"))
                Lista.Items.Add(New CadenaConFormato(dt, "F"))
                Lista.Items.Add(New CadenaConFormato(dt, "g"))
                Lista.Items.Add(New CadenaConFormato(dt, "G"))
                Lista.Items.Add(New CadenaConFormato(dt, "t"))
                Lista.Items.Add(New CadenaConFormato(dt, "T"))
                Lista.Items.Add(New CadenaConFormato(dt, "M"))

                ' Y sus nuevas formas
                'd-MMM-yyyy
                Lista.Items.Add(New CadenaConFormato(dt, "d-MMM-yyyy"))

                ' d-MMM-yy
                Lista.Items.Add(New CadenaConFormato(dt, "d-MMM-yy"))

                ' MMMMM
                Lista.Items.Add(New CadenaConFormato(dt, "MMMMM"))

                ' MMM
                Lista.Items.Add(New CadenaConFormato(dt, "MMM"))

                ' yyyy
                Lista.Items.Add(New CadenaConFormato(dt, "yyyy"))

                ' yy
                Lista.Items.Add(New CadenaConFormato(dt, "yy"))

                ' MMMMM yyyy
                Lista.Items.Add(New CadenaConFormato(dt, "MMMMM yyyy"))

                ' MMM yyyy
                Lista.Items.Add(New CadenaConFormato(dt, "MMM yyyy"))

                Lista.SelectedIndex = 0
                Exit Sub
            ' Each numeric prefix gets precision digits 0 to 6 appended, e.g. "N" yields "N0" to
            ' "N6". Percent uses 0.12345678, so "P2" shows about 12.35 with the culture's percent
            ' sign.
            Case Else 'numero y sus formatos
                Dim j As Double = 1234.123456789
                If Me.DicFormatosDisponibles.Item(CStr(Me.ListFormatos.SelectedItem)) = "P" Then j = 0.12345678
                For i As Integer = 0 To 6
                    Lista.Items.Add(New CadenaConFormato(j, Me.DicFormatosDisponibles.Item(CStr(Me.ListFormatos.SelectedItem)) & CStr(i)))
                Next
                ' The date list has 17 entries and the numeric list has 7, so an earlier date
                ' index of 10 falls back to 0.
                If SelIndEx < Lista.Items.Count Then
                    Lista.SelectedIndex = SelIndEx
                Else
                    Lista.SelectedIndex = 0
                End If
        End Select


    End Sub
    Public Property Formato As String
        Get
            ' Returns the selected entry's format, e.g. "N2", or "" for the plain-text entry.
            Return CType(Lista.SelectedItem, CadenaConFormato).Cadena
        End Get
        Set(ByVal value As String)
            If value = "" Then
                ListFormatos.SelectedIndex = 0
                Lista.SelectedIndex = 0
            Else
                ' Resetting to plain text first means a value whose first letter matches no
                ' category leaves the control on the plain-text entry.
                ListFormatos.SelectedIndex = 0
                Lista.SelectedIndex = 0
                ' The first character picks the category, so custom patterns such as "d-MMM-yyyy",
                ' "MMMMM" or "yyyy" land in the date category. Setting ListFormatos.SelectedItem
                ' raises the change handler, which rebuilds Lista before the search below.
                Select Case value.Substring(0, 1)
                    Case "N", "P", "C", "E"
                        'seleccionar el item del desplegable cuyo formato corresponda
                        For Each i As String In ListFormatos.Items
                            If DicFormatosDisponibles.Item(i) = value.Substring(0, 1) Then
                                ListFormatos.SelectedItem = i
                                Exit For
                            End If
                        Next
                    Case "d", "D", "f", "F", "g", "G", "t", "T", "M", "y"
                        ListFormatos.SelectedItem = "Fecha y hora"
                End Select
                ' Only an exact match is selected. For "N9", the rebuild from index 0 selects
                ' "N0", and no entry matches, so "N0" stays selected.
                For Each i As CadenaConFormato In Lista.Items
                    If i.Cadena = value Then
                        Lista.SelectedItem = i
                        Exit For
                    End If
                Next
            End If
        End Set
    End Property
End Class
End Namespace
