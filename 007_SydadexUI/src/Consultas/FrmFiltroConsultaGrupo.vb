' Edits one grouping node of a query filter: the constructor copies the filter's name, auto-name
' flag, carry-over flag and AND/OR union into the controls, and Aceptar writes them back. The
' checkbox and radio handlers call ActualizarNombre, which replaces the name with "Y" or "O" while
' auto-naming is on.
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun

Namespace Consultas
<attBingoForm(TiposBase.FiltroConsultaGrupo, "Propiedades filtro", "Un filtro restringe los datos que devolverá una consulta. Defina este filtro.", FormBorderStyle.Fixed3D)> _
Class FrmFiltroConsultaGrupo
    Implements IBingoForm

    ''' <summary>
    ''' Filter passed to the constructor; Aceptar writes the edits straight into it, while Cancelar
    ''' leaves it as it was.
    ''' </summary>
    Dim FiltroConsulta As FiltroConsulta

    Public Sub New(ByVal miFiltroConsulta As BI.Consultas.FiltroConsulta)

        Me.FiltroConsulta = miFiltroConsulta

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        Me.txtNombre.Text = FiltroConsulta.Nombre
        Me.checkAutonombre.Checked = FiltroConsulta.Autonombre
        ' The carry-over option can be set only when the parent is itself a filter. Otherwise it
        ' is shown unchecked, so Aceptar saves it as False.
        If FiltroConsulta.TipoPadre() = TiposBase.FiltroConsulta Then
            Me.CheckArrastrar.Enabled = True
            Me.CheckArrastrar.Checked = FiltroConsulta.ArrastrarFiltro
        Else
            Me.CheckArrastrar.Enabled = False
            Me.CheckArrastrar.Checked = False
        End If
        ' A union type other than AND or OR leaves both radios unchecked.
        RadioAND.Checked = FiltroConsulta.TipoUnion = TiposUnionFiltros.[AND]
        ' These run after the auto-name checkbox is loaded. Any change they make fires the radio
        ' handlers, so with auto-naming on, the loaded name is replaced by "Y" or "O".
        RadioOR.Checked = FiltroConsulta.TipoUnion = TiposUnionFiltros.[OR]

    End Sub

    ''' <summary>
    ''' Does no validation. res is never changed, so the dialog is always accepted.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Dim res As Boolean = True
        FiltroConsulta.Nombre = Me.txtNombre.Text
        FiltroConsulta.Autonombre = Me.checkAutonombre.Checked
        FiltroConsulta.ArrastrarFiltro = Me.CheckArrastrar.Checked
        ' Anything but AND checked, including neither radio checked, saves OR.
        If RadioAND.Checked Then
            FiltroConsulta.TipoUnion = TiposUnionFiltros.[AND]
        Else
            FiltroConsulta.TipoUnion = TiposUnionFiltros.[OR]
        End If

        Return res
    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub

    Private Sub checkAutonombre_CheckedChanged(sender As Object, e As EventArgs) Handles checkAutonombre.CheckedChanged
        ' With auto-naming on, the name box is locked because ActualizarNombre overwrites its
        ' text.
        Me.txtNombre.Enabled = Not Me.checkAutonombre.Checked
        ActualizarNombre()
    End Sub

    Public Sub ActualizarNombre()
        ' With auto-naming off, the typed name is left untouched. For example, checking OR with
        ' auto-naming on gives "O".
        If Me.checkAutonombre.Checked Then
            If Me.RadioAND.Checked Then
                txtNombre.Text = "Y"
            Else
                txtNombre.Text = "O"
            End If

        End If
    End Sub

    Private Sub RadioAND_CheckedChanged(sender As Object, e As EventArgs) Handles RadioAND.CheckedChanged
        ActualizarNombre()
    End Sub

    Private Sub RadioOR_CheckedChanged(sender As Object, e As EventArgs) Handles RadioOR.CheckedChanged
        ActualizarNombre()
    End Sub
End Class
End Namespace
