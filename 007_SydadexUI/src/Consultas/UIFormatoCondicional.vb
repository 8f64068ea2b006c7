Imports Sydadex.BI
Imports Sydadex.BI.Core
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.DatosPersistentes
Imports Sydadex.UI.Comun

Namespace Consultas
''' <summary>
''' Presentation for one conditional format. It also holds the cell colouring that the grid applies
''' per row.
''' </summary>
<AttMetaClase(TiposBase.FormatoCondicional)>
Friend Class UIFormatoCondicional
    Inherits UIBase 'Clase base de la que deben heredar las clase de presentación en el cliente

    Public Function FormatoCondicional() As FormatoCondicional
        Return CType(Base, FormatoCondicional)
    End Function

    Public Sub New(ByVal miBase As FormatoCondicional)

        MyBase.New(miBase)

    End Sub

#Region "Acciones"

    Public Overrides Sub PostConstructor()

        AutoAcciones.EstablecerIcono(AddressOf AbrirPropiedades, BI.Repositorio.Repo.IcoPropiedades16)
        AutoAcciones.EstablecerIcono(AddressOf EliminaElemento, BI.Repositorio.Repo.IcoEliminar16)

    End Sub

    Public Overrides Function FormPropiedades() As UserControl

        Return New Sydadex.UI.Aplicaciones.FrmFormatoCondicional(FormatoCondicional)

    End Function

    <Accion("Propiedades", 1)> Public Sub AbrirPropiedades()
        AbrePropiedades()
    End Sub
    ''' <summary>
    ''' Empty or cancelled input clears the name. A name equal to the current one is not reassigned.
    ''' </summary>
    <Accion("Cambiar nombre", 2)> Public Sub CambiarNombre()

        Dim Nombre As String = Comun.Box.InputBox("Escriba el nombre de este formato condicional.", FormatoCondicional.Nombre)
        If Nombre Is Nothing Or Nombre = "" Then
            FormatoCondicional.Nombre = ""
        ElseIf Nombre <> FormatoCondicional.Nombre Then
            FormatoCondicional.Nombre = Nombre
        End If

    End Sub
    <Accion("Eliminar", 3)> Public Sub EliminaElemento()

        Base.EliminaElemento()

    End Sub

#End Region

#Region "Formateo"

    ''' <summary>
    ''' Colours one cell of the row, the one at column.Index, from the bound DataRowView field
    ''' called campo. It returns True only when a style was applied. When it returns False, any
    ''' earlier colours stay on the cell.
    ''' </summary>
    Public Function FormatearCelda(ByVal celda As DataGridViewRow, ByVal column As DataGridViewColumn, ByVal campo As String) As Boolean

        If celda Is Nothing Then Throw New ArgumentNullException("celda")
        If column Is Nothing Then Throw New ArgumentNullException("column")

        'Aquí hay muchas mierdas
        'Primero veremos si está activa
        'Después creamos un objeto para ver si está dentro del rango y devolvemos el color
        'para la celda.

        'Index de la columna
        Dim col As Integer = column.Index

        'Valor de la celda
        Dim value As Object = CType(celda.DataBoundItem, DataRowView).Row(campo)

        Dim ret As Boolean

        ' DBNull values are never coloured.
        If value IsNot DBNull.Value Then

            'Cogemos el valor
            If FormatoCondicional.EsFormatoBooleano Then

                'Si es de tipo booleano cambiamos colores por fondo
                If CType(value, Boolean) Then
                    'Si es false no lo coloreamos

                    'Cogemos el color, ya nos viene calculado
                    'Coloreamos según está
                    celda.Cells(col).Style.BackColor = FormatoCondicional.ColorFondo
                    ' Boolean formats set both back and fore colour, but only when the value is
                    ' True.
                    celda.Cells(col).Style.ForeColor = FormatoCondicional.ColorLetra
                    ret = True

                Else
                    ret = False
                End If

            Else

                'Si no es de tipo booleano calculamos el porcentaje y la transformación de color
                Dim pct As Single = (value - FormatoCondicional.ValorMin) / (FormatoCondicional.ValorMax - FormatoCondicional.ValorMin)

                'Comprobamos si está fuera del rango. Los negativos se dejan por debajo de min y los que sobrepasan los
                'máximos se dejan en él.
                If pct < 0 And Not FormatoCondicional.ColorearAbajo Then
                    ret = False
                ElseIf pct > 1 And Not FormatoCondicional.ColorearArriba Then
                    ret = False
                Else

                    ' Example with ValorMin 10 and ValorMax 50: value 30 gives pct 0.5, and value
                    ' 60 gives 1.25, which is coloured only when ColorearArriba is set. Range
                    ' formats change only the back colour.
                    Dim colorCelda As Color = FormatoCondicional.ColorPorcentual(pct)

                    'Si tenemos color se lo ponemos
                    celda.Cells(col).Style.BackColor = colorCelda
                    ret = True

                End If

            End If

        Else
            ret = False
        End If


        Return ret

    End Function

#End Region

End Class
End Namespace
