Imports System
Imports System.Linq
Imports System.Windows.Forms
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Repositorio
Imports Sydadex.UI.Comun
Imports Xunit

Namespace SydadexUI

    ''' <summary>The query dialogs: a filter's values, a formula's check.</summary>
    <Collection("Escritorio")>
    Public Class ConsultasTests

        ''' <summary>
        ''' The pipe-joined string is the format ValoresSeleccionados both returns and accepts, so
        ''' this test checks reading the value out and writing it back in.
        ''' </summary>
        <Fact>
        Public Sub UnFiltroGuardaUnValorPorCadaLineaEscrita()
            Using uc As New Sydadex.UI.Consultas.ucFiltro With {.PanelVisible = Sydadex.UI.Consultas.ucFiltro.EnumPanelesFiltro.Lista}
                ' Each line as the box ends it on this platform (LF alone under Mono).
                uc.ListaSeleccion2.Text = "Madrid" & Environment.NewLine & "Sevilla"
                ' Any stray carriage return, or an empty third value left by the line break, would
                ' make this exact comparison fail.
                Assert.Equal("Madrid|Sevilla", uc.ValoresSeleccionados)
                ' Reopened and accepted unchanged, it keeps exactly its values.
                uc.ValoresSeleccionados = uc.ValoresSeleccionados
                Assert.Equal("Madrid|Sevilla", uc.ValoresSeleccionados)
            End Using
        End Sub

        <Fact>
        Public Sub LosParentesisEntreComillasNoCuentanAlComprobarLaFormula()
            Dim r = Repo.NuevaSolucionEnBlanco()
            Dim cat = r.Catalogos.NuevoCatalogoRolap()
            frmDesktop.InicializarUI(r)
            Dim consulta = cat.Consultas.NuevaConsulta
            ' The column's Nombre goes between square brackets to make the column references in
            ' both formulas.
            Dim nombre = consulta.ObjetosConsulta.NuevoObjetoConsulta(cat.Objetos.NuevoObjeto(TiposObjetos.ObjetoDimension))
            Using frm As New Sydadex.UI.Consultas.FrmFormula(consulta)
                ' The user closes the warning of a refused formula.
                Dim t As New Timer With {.Interval = 100}
                AddHandler t.Tick, Sub()
                                       t.Stop()
                                       Application.OpenForms.Cast(Of Form).Last.DialogResult = DialogResult.OK
                                   End Sub
                t.Start()
                ' The only parenthesis here is inside single quotes. If it were counted, this
                ' formula would have an open parenthesis with no match.
                frm.txtFormula.Text = "[" & nombre.Nombre & "] + ' (' + [" & nombre.Nombre & "]"
                Assert.True(frm.Test())
                ' Outside the quotes an open parenthesis is still refused.
                frm.txtFormula.Text = "([" & nombre.Nombre & "] + ' )'"
                Assert.False(frm.Test())
            End Using
        End Sub

        <Fact>
        Public Sub UnaColumnaNuevaSaleUnaSolaVezEnLaListaDeLaConsulta()
            Dim r = Repo.NuevaSolucionEnBlanco()
            Dim cat = r.Catalogos.NuevoCatalogoRolap()
            frmDesktop.InicializarUI(r)
            Dim consulta = cat.Consultas.NuevaConsulta
            ' As the panel's properties do: the catalog is chosen before the dialog is shown.
            Using frm As New Sydadex.UI.Consultas.FrmConsulta(consulta), host As New Form
                ' SeleccionarCatalogo runs before the dialog is hosted and shown.
                frm.SeleccionarCatalogo(cat)
                host.Controls.Add(frm)
                host.Show()
                consulta.ObjetosConsulta.ElementoDrop(cat.Objetos.NuevoObjeto(TiposObjetos.ObjetoDimension))
                ' One drop must give exactly one list item. The same column listed twice gives 2.
                Assert.Equal(1, frm.KryptonListBoxObjetosConsulta.Items.Count)
            End Using
        End Sub

        <Fact>
        Public Sub UnaColumnaBooleanaSinValorSigueSinMarcarAlCambiarSuTextoNulo()
            Dim r = Repo.NuevaSolucionEnBlanco()
            Dim cat = r.Catalogos.NuevoCatalogoRolap()
            frmDesktop.InicializarUI(r)
            Dim objeto = cat.Objetos.NuevoObjeto(TiposObjetos.ObjetoDimension)
            objeto.TipoDato = TiposDatoBNG.Booleano
            Dim columna = cat.Consultas.NuevaConsulta.ObjetosConsulta.NuevoObjetoConsulta(objeto)
            ' The style is taken before the null text changes, so the assertion reads it as it
            ' stands after that change.
            Dim estilo = CType(columna.UI, Sydadex.UI.Consultas.UIObjetoConsulta).CellStyle()
            columna.TextoValorNulo = "(vacío)"
            ' For a boolean cell, the value shown for null stays the unchecked False rather than
            ' the text "(vacío)".
            Assert.Equal(False, estilo.NullValue)
        End Sub
    End Class
End Namespace
