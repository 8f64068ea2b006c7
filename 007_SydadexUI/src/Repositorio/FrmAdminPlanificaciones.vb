' Shows the state of every schedule held by a Planificaciones collection in a read-only grid and
' lets the user create, open or delete schedules. The grid is always rebound through Actualizar
' from the repository's EstadoPlanificaciones result after each action. Each grid row carries
' ID_PLANIFICACION, which BuscarPlanificacion maps back to a schedule object before it is opened
' or deleted. Deletions are first marked on each selected schedule, then saved all at once through
' the repository UI.
Imports Sydadex.BI
Imports Sydadex.BI.Repositorio

Namespace Repositorio

    <Comun.attBingoForm(Core.TiposBase.Planificaciones, "Programación", _
                        "Defina la fecuencia y las demás características de esta programación", FormBorderStyle.Sizable)> _
    Friend Class FrmAdminPlanificaciones : Inherits UserControl : Implements Comun.IBingoForm

    ''' <summary>
    ''' Collection whose repository, UI and user drive every action on the grid; set once in the
    ''' constructor.
    ''' </summary>
    Dim Planificaciones As Planificaciones

    Public Sub New(ByVal plans As Planificaciones)
        If plans Is Nothing Then Throw New ArgumentNullException("plans")
        Me.Planificaciones = plans
        ' LeeDescendientes runs before the designer builds the controls, so the child schedules
        ' are loaded before Load binds the grid or any lookup runs.
        Me.Planificaciones.LeeDescendientes()
        Me.InitializeComponent()
    End Sub

    Public Function Aceptar() As Boolean Implements Comun.IBingoForm.Aceptar
        Return True
    End Function
    Public Sub Cancelar() Implements Comun.IBingoForm.Cancelar
    
    End Sub

    Private Sub frmPlanificaciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The typed table is created only to read its column names for DataPropertyName, and is
        ' disposed at once.
        Using pt As New SydadexService.dsPlanificaciones.BIV_ESTADO_PLANIFICACIONESDataTable
            NuevaColumna(pt.NOMBREColumn, "Planificación")
            NuevaColumna(pt.FRECUENCIAColumn, "Frecuencia")
            NuevaColumna(pt.ESTADOColumn, "Estado")
            NuevaColumna(pt.FECHA_PROXIMA_ACTUALIZACIONColumn, "Fecha próxima planificación")
        End Using
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.EditMode = DataGridViewEditMode.EditProgrammatically
        ' With auto-generation off, only the four columns added above appear, whatever else the
        ' bound table contains.
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Me.Actualizar()
    End Sub
    ''' <summary>
    ''' Binds a grid text column to a data column by name, so the names must match the table that
    ''' Actualizar binds.
    ''' </summary>
    Private Sub NuevaColumna(ByVal col As DataColumn, ByVal titulo As String)
        Dim dgv As New DataGridViewTextBoxColumn
        dgv.DataPropertyName = col.ColumnName
        dgv.HeaderText = titulo
        Me.DataGridView1.Columns.Add(dgv)
    End Sub

    Private Sub btnAdministrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        ' Creation goes through the collection's UI, cast to UIPlanificaciones; the grid is then
        ' rebound so a new schedule shows up.
        CType(Planificaciones.UI, UIPlanificaciones).Nuevo()
        Me.Actualizar()
    End Sub

    Public Sub Actualizar()
        Me.DataGridView1.DataSource = Planificaciones.Repo.EstadoPlanificaciones()
    End Sub

    Private Sub btnActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActualizar.Click
        Me.Actualizar()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' A RowIndex of -1 is the header row, so header double-clicks are ignored.
        If e.RowIndex >= 0 Then
            Dim row As SydadexService.dsPlanificaciones.BIV_ESTADO_PLANIFICACIONESRow = CType(Me.DataGridView1.Rows(e.RowIndex).DataBoundItem, DataRowView).Row
            Dim plan = Planificaciones.BuscarPlanificacion(Convert.ToInt32(row.ID_PLANIFICACION))
            ' An ID with no matching schedule object cannot be opened, so the user is told and the
            ' grid is left as it is.
            If (plan Is Nothing) Then
                Comun.Box.MensajeExclamativo("Operación no disponible.")
                Return
            End If
            plan.UI.AbrirPropiedades()
            Me.Actualizar()
        End If
    End Sub

    Private Sub btnEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminar.Click
        If Me.DataGridView1.SelectedRows.Count = 0 Then
            Comun.Box.MensajeExclamativo("Debe seleccionar alguna planificación.")
            Return
        End If
        If Comun.Box.Question("¿Desea eliminar la planificación seleccionada?") Then
            ' Each selected row is marked for deletion one by one; an unmatched ID shows a message
            ' and is skipped without stopping the others.
            For Each xRow As DataGridViewRow In Me.DataGridView1.SelectedRows
                Dim row As SydadexService.dsPlanificaciones.BIV_ESTADO_PLANIFICACIONESRow = CType(xRow.DataBoundItem, DataRowView).Row
                Dim plan = Planificaciones.BuscarPlanificacion(Convert.ToInt32(row.ID_PLANIFICACION))
                If (plan Is Nothing) Then
                    Comun.Box.MensajeExclamativo("Operación no disponible.")
                    Continue For
                End If
                plan.EliminaElemento()
            Next
            ' One save on behalf of the collection's user writes every deletion marked in the
            ' loop.
            CType(Planificaciones.Repo.UI, UIRepo).GuardarCambios(Planificaciones.Usuario)
            Me.Actualizar()
        End If

    End Sub


End Class
End Namespace
