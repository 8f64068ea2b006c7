' Presentation class for one query column. It supplies the column's properties editor and a delete
' action. Three shortcuts open that same editor preset on its filter, conditional-format or
' number-format part, and a Test runs formulas. It also builds one DataGridViewCellStyle from the
' column's settings and caches it. It subscribes to EstiloCambiadoEvent so later style edits are
' copied into that same instance, and grids holding the style see the changes without rebuilding
' it.
Imports Sydadex.BI
Imports Sydadex.BI.Core
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.DatosPersistentes
Imports Sydadex.UI.Comun

Namespace Consultas
<AttMetaClase(TiposBase.ObjetoConsulta)>
Friend Class UIObjetoConsulta
    Inherits UIBase 'Clase base de la que deben heredar las clase de presentación en el cliente

    Public Function ObjetoConsulta() As ObjetoConsulta
        Return CType(Base, ObjetoConsulta)
    End Function

    Public Sub New(ByVal miBase As ObjetoConsulta)

        MyBase.New(miBase)

    End Sub

#Region "Acciones"

    ' ==================== Operaciones mágicas ===============================

    Public Overrides Sub PostConstructor()

        '========================================================================
        ' ==================== Iconos de acciones mágicas ====================
        '========================================================================

        AutoAcciones.EstablecerIcono(AddressOf AbrirPropiedades, BI.Repositorio.Repo.IcoPropiedades16)
        AutoAcciones.EstablecerIcono(AddressOf EliminarColumna, BI.Repositorio.Repo.IcoEliminar16)

    End Sub


    Public Overrides Function FormPropiedades() As UserControl

        Return New FrmObjetoConsulta(ObjetoConsulta)

    End Function

    <Accion("Propiedades", 1), ExcelVisible()> Public Sub AbrirPropiedades()

        AbrePropiedades()

    End Sub

    <Accion("Eliminar columna", 2), ExcelVisible()> Public Sub EliminarColumna()

        Base.EliminaElemento()

    End Sub

    Public Sub AbrirPropiedadesFiltro()

        ' The form is created first so SeleccionarFiltro can preselect its filter part before
        ' Abrir shows it. Using disposes the form once Abrir returns, and the two sibling
        ' shortcuts follow the same pattern.
        Using f As New FrmObjetoConsulta(ObjetoConsulta)
            f.SeleccionarFiltro()
            Sydadex.UI.Comun.FrmBasico.Abrir(f, ObjetoConsulta)
        End Using

    End Sub
    Public Sub AbrirPropiedadesFormatoCondicional()

        Using f As New FrmObjetoConsulta(ObjetoConsulta)
            f.SeleccionarFormatoCondicional()
            Sydadex.UI.Comun.FrmBasico.Abrir(f, ObjetoConsulta)
        End Using

    End Sub
    Public Sub AbrirPropiedadesFormatoNumero()

        Using f As New FrmObjetoConsulta(ObjetoConsulta)
            f.SeleccionarFormatoNumero()
            Sydadex.UI.Comun.FrmBasico.Abrir(f, ObjetoConsulta)
        End Using

    End Sub

#End Region

#Region "Interfaz de usuario"

    ''' <summary>
    ''' Cached style, Nothing until CellStyle first runs; after that the same instance is returned
    ''' and patched in place by EstiloCambiado.
    ''' </summary>
    Dim _CellStyle As DataGridViewCellStyle
    Public Function CellStyle() As DataGridViewCellStyle

        ' The handler is added inside this branch, so it is registered only once per instance, on
        ' the first call.
        If _CellStyle Is Nothing Then

            _CellStyle = New DataGridViewCellStyle
            ' Colors whose ARGB equals Color.Empty's are skipped, leaving the style's own defaults
            ' in place of an unset color.
            If ObjetoConsulta.ColorFondo.ToArgb <> Drawing.Color.Empty.ToArgb Then _CellStyle.BackColor = ObjetoConsulta.ColorFondo
            If ObjetoConsulta.ColorLetra.ToArgb <> Drawing.Color.Empty.ToArgb Then _CellStyle.ForeColor = ObjetoConsulta.ColorLetra
            If ObjetoConsulta.ColorFondoSeleccion.ToArgb <> Drawing.Color.Empty.ToArgb Then _CellStyle.SelectionBackColor = ObjetoConsulta.ColorFondoSeleccion
            If ObjetoConsulta.ColorLetraSeleccion.ToArgb <> Drawing.Color.Empty.ToArgb Then _CellStyle.SelectionForeColor = ObjetoConsulta.ColorLetraSeleccion
            _CellStyle.Font = ObjetoConsulta.Fuente
            _CellStyle.Alignment = ObjetoConsulta.Alineacion
            ' Boolean columns use False as the null display instead of the null text; later
            ' null-text changes leave it untouched too.
            If ObjetoConsulta.EsBooleano Then
                _CellStyle.NullValue = False
            Else
                _CellStyle.NullValue = ObjetoConsulta.TextoValorNulo
            End If
            _CellStyle.Tag = ObjetoConsulta.Descripcion
            _CellStyle.WrapMode = ObjetoConsulta.AjustarTexto
            _CellStyle.Format = ObjetoConsulta.Formato

            'A partir de aquí establecemos el funcionamiento del CellStyle    
            AddHandler ObjetoConsulta.EstiloCambiadoEvent, AddressOf EstiloCambiado

        End If

        Return _CellStyle

    End Function

    Public Sub EstiloCambiado(ByVal sender As Object, ByVal e As Sydadex.BI.Core.SydadexEmptyEventArgs)
        ' Only the style named by UltimoEstiloCambiado is copied. Any other value, and WrapMode or
        ' Tag, are not refreshed after the style is built.
        Select Case CType(sender, ObjetoConsulta).UltimoEstiloCambiado
            Case EstilosFormatoCelda.ColorFondo
                ' CellStyle returns the cached instance here, since the handler exists only after
                ' that instance was built.
                CellStyle.BackColor = ObjetoConsulta.ColorFondo
            Case EstilosFormatoCelda.Alineacion
                CellStyle.Alignment = ObjetoConsulta.Alineacion
            Case EstilosFormatoCelda.Fuente
                CellStyle.Font = ObjetoConsulta.Fuente
            Case EstilosFormatoCelda.Formato
                CellStyle.Format = ObjetoConsulta.Formato
            Case EstilosFormatoCelda.TextoValorNulo
                If Not ObjetoConsulta.EsBooleano Then CellStyle.NullValue = ObjetoConsulta.TextoValorNulo
            Case EstilosFormatoCelda.ColorFondoSeleccion
                CellStyle.SelectionBackColor = ObjetoConsulta.ColorFondoSeleccion
            Case EstilosFormatoCelda.ColorLetraSeleccion
                CellStyle.SelectionForeColor = ObjetoConsulta.ColorLetraSeleccion
            Case EstilosFormatoCelda.ColorLetra
                CellStyle.ForeColor = ObjetoConsulta.ColorLetra
        End Select
    End Sub

    Public Overrides Sub Test()

        ' Non-formula columns do nothing; for formulas a FrmFormula is built just to run its Test
        ' and is disposed right after.
        If ObjetoConsulta.EsFormula Then
            Using f As New FrmFormula(ObjetoConsulta)
                f.Test()
            End Using
        End If

    End Sub


#End Region

End Class
End Namespace
