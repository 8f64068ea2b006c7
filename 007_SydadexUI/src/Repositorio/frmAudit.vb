' Shows audit data in one form: memory snapshots and per-type instance counts, audited query,
' download and cube tasks, and the repository's communication log. Everything is bound once in the
' constructor. The log grid is built in code and shown as a tree. Aceptar always succeeds and
' Cancelar does nothing, so the form only displays data.
Imports System.Windows.Forms
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.Consultas
Imports Sydadex.UI.Comun
Imports Sydadex.BI
Imports Sydadex.Framework.Conectores
Imports ApplicationAspect.Controls
Imports System.ComponentModel.Design
Imports Sydadex.Framework.General

Namespace Repositorio
Friend Class FrmAudit
    Implements IBingoForm


#Region "Constructores"

    ''' <summary>
    ''' The passed Repo is used only to read its communication log lines.
    ''' </summary>
    Public Sub New(ByVal r As Repo)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        Me.KryptonDataGridView1.DataSource = Sydadex.Framework.General.ContadorMemoria.SnapShots
        Me.KryptonDataGridView2.DataSource = Sydadex.Framework.General.ContadorInstancias.TypesInfos()

        'dgConsultas
        Me.dgConsultas.AutoGenerateColumns = False
        Me.dgConsultas.DataSource = BI.Consultas.TareaQuery.Auditadas()

        'dgDescargas
        Me.dgDescargas.AutoGenerateColumns = False
        Me.dgDescargas.DataSource = BI.Repositorio.LogDescargasRepo.Auditadas()

        'dgCubos
        Me.dgCubos.AutoGenerateColumns = False
        Me.dgCubos.DataSource = BI.Consultas.TareaCubo.Auditadas()

        'Todas las Lineas de comunicacion
        Dim ls As New ApplicationAspect.Controls.HierarchicalDataGridView
        With ls
            .DataSource = Nothing
            .AutoSizeRowsMode = Windows.Forms.DataGridViewAutoSizeRowsMode.None
            .RowTemplate.Height = 21
            .AllowUserToResizeRows = False
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .ShowRowErrors = True
            .ShowCellErrors = False
            .BackgroundColor = Color.White
            .RowHeadersVisible = False
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .AllowDrop = False
            .AllowUserToOrderColumns = True
            .Dock = DockStyle.Fill
            .Columns.Add("HoraInicio", "Hora inicio")
            .Columns.Add("Texto", "Evento")
            .Columns.Add("Duracion", "Duración (ms)")
            .Columns.Add("Espera", "Espera (ms)")
            ' Each column binds to the property with its own name, so the data items need
            ' HoraInicio, Texto, Duracion and Espera.
            For Each c As DataGridViewColumn In .Columns
                c.DataPropertyName = c.Name
            Next
        End With

        Me.TabLog.Controls.Add(ls)
        ' The hierarchy settings come before the DataSource: rows nest by IdPadre under the row
        ' with that ID, and rows whose IdPadre is 0 are the top level.
        ls.RootValue = 0
        ls.PrimaryKeyColumnName = "ID"
        ls.HierarchicalColumnName = "IdPadre"
        ls.DisplayHierarchy = True
        ls.DataSource = r.LogComunicaciones.TodasLasLineas()

    End Sub

#End Region

    ''' <summary>
    ''' Always returns True, because the form has no input to validate.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Return True
    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar
    End Sub

End Class
End Namespace
