' Lets the user check and synchronize the structure of every imported table. The constructor runs
' VerificarCampos on each table before the form is shown. It also places the verification panel in
' the right half of the split container and links a list of the tables to klbTablas. Choosing an
' item in that list reloads the panel. The button runs SincronizarCampos on every table and then
' refreshes the panel.
Imports Sydadex.BI.Core
Imports Sydadex.BI.Catalogos
Imports Sydadex.UI.Comun

Namespace Catalogos
<attBingoForm(TiposBase.SincronizarTablas, "Verificar tablas", "Desde este formulario puede verificar y sincronizar la estructuras de todas las tablas importadas.")> _
Friend Class FrmSincronizarTablas
    Implements IBingoForm
    Dim ucVerificar As New TabVerificarTabla
    Dim ListaTablas As Controles.BingoListBox 'Para el panel izq
    ''' <summary>
    ''' WithEvents lets this form handle selection changes on the ListBox inside klbTablas.
    ''' </summary>
    Private WithEvents ListBox As ListBox
    Dim Tablas As BI.Catalogos.Tablas

    Public Sub New(ByVal miTablas As BI.Catalogos.Tablas)
        InitializeComponent()
        Tablas = miTablas
        ListaTablas = New Controles.BingoListBox(klbTablas)
        ListaTablas.ElementoPadre = miTablas
        ListBox = klbTablas.ListBox
        ucVerificar.Dock = DockStyle.Fill
        SplitContainer1.Panel2.Controls.Add(ucVerificar)
        For Each Tabla In Tablas
            Tabla.VerificarCampos()
        Next
    End Sub

#Region " Methods de IBingoForm "
    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Return True
    End Function
    Public Sub Cancelar() Implements IBingoForm.Cancelar
    End Sub
#End Region

    Private Sub ActualizarPanelIzq()
        ' The selected item may be Nothing or a different kind of element, and only a Tabla is
        ' loaded into the panel.
        Dim miTabla As ClaseBase = ListaTablas.ElementoSeleccionado
        If miTabla IsNot Nothing AndAlso _
            miTabla.Tipo = TiposBase.Tabla Then
            ucVerificar.Cargar(miTabla)
        End If
    End Sub

    Private Sub btnSincronizarTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSincronizarTodo.Click
        SincronizarTodo()
    End Sub
    Public Sub SincronizarTodo()
        For Each Tabla In Tablas
            Tabla.SincronizarCampos()
        Next
        ' Reloading the selected table after synchronizing makes the panel show the new state
        ' rather than the state from before.
        ActualizarPanelIzq()
        BoxBI.MensajeInfo("Se han sincronizado todas las tablas.")
    End Sub

    Private Sub ListBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox.SelectedIndexChanged
        ActualizarPanelIzq()
    End Sub
End Class
End Namespace
