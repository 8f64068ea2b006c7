Namespace Repositorio
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
<Sydadex.UI.Comun.attBingoForm(Sydadex.BI.Core.TiposBase.iRepositorio, "Auditoria", "Información de auditoría.", System.Windows.Forms.FormBorderStyle.Sizable, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)>
Partial Class FrmAudit
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.TabMemoria = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonDataGridView1 = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.TimeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WorkingSetKbDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrivateMemoryKbDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MemorySnapShotBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TabConsultas = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.dgConsultas = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.FechaInicioDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Registros = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RegistrosInicialesDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DuracionDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TareaQueryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TabCubos = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.dgCubos = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.ImagenStatusDataGridViewImageColumn = New System.Windows.Forms.DataGridViewImageColumn()
        Me.NombreDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RegistrosActuales = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RegistrosIniciales = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaInicioDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DuracionDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TareaCuboBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TabDescargas = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.dgDescargas = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.FechaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RegistroPadreDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumTablasDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RegistrosDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DuracionDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LogDescargasRepoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TabInstancias = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonDataGridView2 = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.NombreDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CreadosDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TypeInfoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TabLog = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableZippedSize = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Duracion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TablaCentralDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SQLDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RegistrosDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ErrorMessageDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LogEstrellaBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.TabMemoria, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMemoria.SuspendLayout()
        CType(Me.KryptonDataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MemorySnapShotBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabConsultas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabConsultas.SuspendLayout()
        CType(Me.dgConsultas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TareaQueryBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabCubos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCubos.SuspendLayout()
        CType(Me.dgCubos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TareaCuboBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabDescargas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDescargas.SuspendLayout()
        CType(Me.dgDescargas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogDescargasRepoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabInstancias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabInstancias.SuspendLayout()
        CType(Me.KryptonDataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeInfoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabLog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogEstrellaBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Bar.BarOrientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.KryptonNavigator1.Bar.ItemOrientation = ComponentFactory.Krypton.Toolkit.ButtonOrientation.FixedTop
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Button.ContextButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.TabMemoria, Me.TabConsultas, Me.TabCubos, Me.TabDescargas, Me.TabInstancias, Me.TabLog})
        Me.KryptonNavigator1.SelectedIndex = 1
        Me.KryptonNavigator1.Size = New System.Drawing.Size(764, 337)
        Me.KryptonNavigator1.TabIndex = 0
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'TabMemoria
        '
        Me.TabMemoria.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabMemoria.Controls.Add(Me.KryptonDataGridView1)
        Me.TabMemoria.Flags = 65534
        Me.TabMemoria.LastVisibleSet = True
        Me.TabMemoria.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabMemoria.Name = "TabMemoria"
        Me.TabMemoria.Size = New System.Drawing.Size(631, 335)
        Me.TabMemoria.Text = "Uso de memoria"
        Me.TabMemoria.ToolTipTitle = "Page ToolTip"
        Me.TabMemoria.UniqueName = "A8DCFFD9EDD14E14BBA358E750E98332"
        '
        'KryptonDataGridView1
        '
        Me.KryptonDataGridView1.AllowUserToAddRows = False
        Me.KryptonDataGridView1.AutoGenerateColumns = False
        Me.KryptonDataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.KryptonDataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TimeDataGridViewTextBoxColumn, Me.WorkingSetKbDataGridViewTextBoxColumn, Me.PrivateMemoryKbDataGridViewTextBoxColumn})
        Me.KryptonDataGridView1.DataSource = Me.MemorySnapShotBindingSource
        Me.KryptonDataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonDataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.KryptonDataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonDataGridView1.Name = "KryptonDataGridView1"
        Me.KryptonDataGridView1.Size = New System.Drawing.Size(631, 335)
        Me.KryptonDataGridView1.TabIndex = 0
        '
        'TimeDataGridViewTextBoxColumn
        '
        Me.TimeDataGridViewTextBoxColumn.DataPropertyName = "time"
        Me.TimeDataGridViewTextBoxColumn.HeaderText = "time"
        Me.TimeDataGridViewTextBoxColumn.Name = "TimeDataGridViewTextBoxColumn"
        '
        'WorkingSetKbDataGridViewTextBoxColumn
        '
        Me.WorkingSetKbDataGridViewTextBoxColumn.DataPropertyName = "WorkingSetKb"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N0"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.WorkingSetKbDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle9
        Me.WorkingSetKbDataGridViewTextBoxColumn.HeaderText = "WorkingSetKb"
        Me.WorkingSetKbDataGridViewTextBoxColumn.Name = "WorkingSetKbDataGridViewTextBoxColumn"
        '
        'PrivateMemoryKbDataGridViewTextBoxColumn
        '
        Me.PrivateMemoryKbDataGridViewTextBoxColumn.DataPropertyName = "PrivateMemoryKb"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N0"
        Me.PrivateMemoryKbDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle10
        Me.PrivateMemoryKbDataGridViewTextBoxColumn.HeaderText = "PrivateMemoryKb"
        Me.PrivateMemoryKbDataGridViewTextBoxColumn.Name = "PrivateMemoryKbDataGridViewTextBoxColumn"
        '
        'MemorySnapShotBindingSource
        '
        Me.MemorySnapShotBindingSource.DataSource = GetType(Sydadex.Framework.General.ContadorMemoria.MemorySnapShot)
        '
        'TabConsultas
        '
        Me.TabConsultas.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabConsultas.Controls.Add(Me.dgConsultas)
        Me.TabConsultas.Flags = 65534
        Me.TabConsultas.LastVisibleSet = True
        Me.TabConsultas.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabConsultas.Name = "TabConsultas"
        Me.TabConsultas.Size = New System.Drawing.Size(631, 335)
        Me.TabConsultas.Text = "Consultas"
        Me.TabConsultas.ToolTipTitle = "Page ToolTip"
        Me.TabConsultas.UniqueName = "E1271120F80D4CEF2284A1D3E39B9383"
        '
        'dgConsultas
        '
        Me.dgConsultas.AutoGenerateColumns = False
        Me.dgConsultas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgConsultas.ColumnHeadersHeight = 32
        Me.dgConsultas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FechaInicioDataGridViewTextBoxColumn, Me.Nombre, Me.Registros, Me.RegistrosInicialesDataGridViewTextBoxColumn, Me.DuracionDataGridViewTextBoxColumn})
        Me.dgConsultas.DataSource = Me.TareaQueryBindingSource
        Me.dgConsultas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgConsultas.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgConsultas.Location = New System.Drawing.Point(0, 0)
        Me.dgConsultas.Name = "dgConsultas"
        Me.dgConsultas.Size = New System.Drawing.Size(631, 335)
        Me.dgConsultas.TabIndex = 1
        '
        'FechaInicioDataGridViewTextBoxColumn
        '
        Me.FechaInicioDataGridViewTextBoxColumn.DataPropertyName = "FechaInicio"
        Me.FechaInicioDataGridViewTextBoxColumn.HeaderText = "Fecha"
        Me.FechaInicioDataGridViewTextBoxColumn.Name = "FechaInicioDataGridViewTextBoxColumn"
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        '
        'Registros
        '
        Me.Registros.DataPropertyName = "Registros"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N0"
        Me.Registros.DefaultCellStyle = DataGridViewCellStyle11
        Me.Registros.HeaderText = "Registros"
        Me.Registros.Name = "Registros"
        Me.Registros.ReadOnly = True
        '
        'RegistrosInicialesDataGridViewTextBoxColumn
        '
        Me.RegistrosInicialesDataGridViewTextBoxColumn.DataPropertyName = "EstadoTabla"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.RegistrosInicialesDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle12
        Me.RegistrosInicialesDataGridViewTextBoxColumn.HeaderText = "Estado"
        Me.RegistrosInicialesDataGridViewTextBoxColumn.Name = "RegistrosInicialesDataGridViewTextBoxColumn"
        Me.RegistrosInicialesDataGridViewTextBoxColumn.ReadOnly = True
        '
        'DuracionDataGridViewTextBoxColumn
        '
        Me.DuracionDataGridViewTextBoxColumn.DataPropertyName = "Duracion"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DuracionDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle13
        Me.DuracionDataGridViewTextBoxColumn.HeaderText = "Duracion"
        Me.DuracionDataGridViewTextBoxColumn.Name = "DuracionDataGridViewTextBoxColumn"
        Me.DuracionDataGridViewTextBoxColumn.ReadOnly = True
        '
        'TareaQueryBindingSource
        '
        Me.TareaQueryBindingSource.DataSource = GetType(Sydadex.BI.Consultas.TareaQuery)
        '
        'TabCubos
        '
        Me.TabCubos.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabCubos.Controls.Add(Me.dgCubos)
        Me.TabCubos.Flags = 65534
        Me.TabCubos.LastVisibleSet = True
        Me.TabCubos.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabCubos.Name = "TabCubos"
        Me.TabCubos.Size = New System.Drawing.Size(631, 335)
        Me.TabCubos.Text = "Cubos"
        Me.TabCubos.ToolTipTitle = "Page ToolTip"
        Me.TabCubos.UniqueName = "947282A6B7B94856469B053507AB6CEB"
        '
        'dgCubos
        '
        Me.dgCubos.AutoGenerateColumns = False
        Me.dgCubos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgCubos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ImagenStatusDataGridViewImageColumn, Me.NombreDataGridViewTextBoxColumn1, Me.RegistrosActuales, Me.RegistrosIniciales, Me.FechaInicioDataGridViewTextBoxColumn1, Me.DuracionDataGridViewTextBoxColumn1})
        Me.dgCubos.DataSource = Me.TareaCuboBindingSource
        Me.dgCubos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgCubos.Location = New System.Drawing.Point(0, 0)
        Me.dgCubos.Name = "dgCubos"
        Me.dgCubos.Size = New System.Drawing.Size(631, 335)
        Me.dgCubos.TabIndex = 0
        '
        'ImagenStatusDataGridViewImageColumn
        '
        Me.ImagenStatusDataGridViewImageColumn.DataPropertyName = "ImagenStatus"
        Me.ImagenStatusDataGridViewImageColumn.HeaderText = "ImagenStatus"
        Me.ImagenStatusDataGridViewImageColumn.Name = "ImagenStatusDataGridViewImageColumn"
        '
        'NombreDataGridViewTextBoxColumn1
        '
        Me.NombreDataGridViewTextBoxColumn1.DataPropertyName = "Nombre"
        Me.NombreDataGridViewTextBoxColumn1.HeaderText = "Nombre"
        Me.NombreDataGridViewTextBoxColumn1.Name = "NombreDataGridViewTextBoxColumn1"
        '
        'RegistrosActuales
        '
        Me.RegistrosActuales.DataPropertyName = "RegistrosActuales"
        Me.RegistrosActuales.HeaderText = "RegistrosActuales"
        Me.RegistrosActuales.Name = "RegistrosActuales"
        Me.RegistrosActuales.ReadOnly = True
        '
        'RegistrosIniciales
        '
        Me.RegistrosIniciales.DataPropertyName = "RegistrosIniciales"
        Me.RegistrosIniciales.HeaderText = "RegistrosIniciales"
        Me.RegistrosIniciales.Name = "RegistrosIniciales"
        '
        'FechaInicioDataGridViewTextBoxColumn1
        '
        Me.FechaInicioDataGridViewTextBoxColumn1.DataPropertyName = "FechaInicio"
        Me.FechaInicioDataGridViewTextBoxColumn1.HeaderText = "FechaInicio"
        Me.FechaInicioDataGridViewTextBoxColumn1.Name = "FechaInicioDataGridViewTextBoxColumn1"
        '
        'DuracionDataGridViewTextBoxColumn1
        '
        Me.DuracionDataGridViewTextBoxColumn1.DataPropertyName = "Duracion"
        Me.DuracionDataGridViewTextBoxColumn1.HeaderText = "Duracion"
        Me.DuracionDataGridViewTextBoxColumn1.Name = "DuracionDataGridViewTextBoxColumn1"
        Me.DuracionDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'TareaCuboBindingSource
        '
        Me.TareaCuboBindingSource.DataSource = GetType(Sydadex.BI.Consultas.TareaCubo)
        '
        'TabDescargas
        '
        Me.TabDescargas.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabDescargas.Controls.Add(Me.dgDescargas)
        Me.TabDescargas.Flags = 65534
        Me.TabDescargas.LastVisibleSet = True
        Me.TabDescargas.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabDescargas.Name = "TabDescargas"
        Me.TabDescargas.Size = New System.Drawing.Size(623, 335)
        Me.TabDescargas.Text = "Descargas repositorio"
        Me.TabDescargas.ToolTipTitle = "Page ToolTip"
        Me.TabDescargas.UniqueName = "8A34C40D4D2848421B9093FE0CC632B3"
        '
        'dgDescargas
        '
        Me.dgDescargas.AllowUserToAddRows = False
        Me.dgDescargas.AllowUserToDeleteRows = False
        Me.dgDescargas.AutoGenerateColumns = False
        Me.dgDescargas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgDescargas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FechaDataGridViewTextBoxColumn, Me.RegistroPadreDataGridViewTextBoxColumn, Me.NumTablasDataGridViewTextBoxColumn, Me.RegistrosDataGridViewTextBoxColumn1, Me.DuracionDataGridViewTextBoxColumn2})
        Me.dgDescargas.DataSource = Me.LogDescargasRepoBindingSource
        Me.dgDescargas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgDescargas.Location = New System.Drawing.Point(0, 0)
        Me.dgDescargas.Name = "dgDescargas"
        Me.dgDescargas.ReadOnly = True
        Me.dgDescargas.Size = New System.Drawing.Size(623, 335)
        Me.dgDescargas.TabIndex = 0
        '
        'FechaDataGridViewTextBoxColumn
        '
        Me.FechaDataGridViewTextBoxColumn.DataPropertyName = "Fecha"
        Me.FechaDataGridViewTextBoxColumn.HeaderText = "Fecha"
        Me.FechaDataGridViewTextBoxColumn.Name = "FechaDataGridViewTextBoxColumn"
        Me.FechaDataGridViewTextBoxColumn.ReadOnly = True
        '
        'RegistroPadreDataGridViewTextBoxColumn
        '
        Me.RegistroPadreDataGridViewTextBoxColumn.DataPropertyName = "RegistroPadre"
        Me.RegistroPadreDataGridViewTextBoxColumn.HeaderText = "RegistroPadre"
        Me.RegistroPadreDataGridViewTextBoxColumn.Name = "RegistroPadreDataGridViewTextBoxColumn"
        Me.RegistroPadreDataGridViewTextBoxColumn.ReadOnly = True
        '
        'NumTablasDataGridViewTextBoxColumn
        '
        Me.NumTablasDataGridViewTextBoxColumn.DataPropertyName = "NumTablas"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N0"
        Me.NumTablasDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle14
        Me.NumTablasDataGridViewTextBoxColumn.HeaderText = "NumTablas"
        Me.NumTablasDataGridViewTextBoxColumn.Name = "NumTablasDataGridViewTextBoxColumn"
        Me.NumTablasDataGridViewTextBoxColumn.ReadOnly = True
        '
        'RegistrosDataGridViewTextBoxColumn1
        '
        Me.RegistrosDataGridViewTextBoxColumn1.DataPropertyName = "Registros"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N0"
        Me.RegistrosDataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle15
        Me.RegistrosDataGridViewTextBoxColumn1.HeaderText = "Registros"
        Me.RegistrosDataGridViewTextBoxColumn1.Name = "RegistrosDataGridViewTextBoxColumn1"
        Me.RegistrosDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DuracionDataGridViewTextBoxColumn2
        '
        Me.DuracionDataGridViewTextBoxColumn2.DataPropertyName = "Duracion"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DuracionDataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle16
        Me.DuracionDataGridViewTextBoxColumn2.HeaderText = "Duracion"
        Me.DuracionDataGridViewTextBoxColumn2.Name = "DuracionDataGridViewTextBoxColumn2"
        Me.DuracionDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'LogDescargasRepoBindingSource
        '
        Me.LogDescargasRepoBindingSource.DataSource = GetType(Sydadex.BI.Repositorio.LogDescargasRepo)
        '
        'TabInstancias
        '
        Me.TabInstancias.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabInstancias.Controls.Add(Me.KryptonDataGridView2)
        Me.TabInstancias.Flags = 65534
        Me.TabInstancias.LastVisibleSet = True
        Me.TabInstancias.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabInstancias.Name = "TabInstancias"
        Me.TabInstancias.Size = New System.Drawing.Size(631, 335)
        Me.TabInstancias.Text = "Instancias creadas"
        Me.TabInstancias.ToolTipTitle = "Page ToolTip"
        Me.TabInstancias.UniqueName = "CE47E2EFD4EE4BADF985D0B5A5402BDF"
        '
        'KryptonDataGridView2
        '
        Me.KryptonDataGridView2.AutoGenerateColumns = False
        Me.KryptonDataGridView2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.KryptonDataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NombreDataGridViewTextBoxColumn, Me.CreadosDataGridViewTextBoxColumn})
        Me.KryptonDataGridView2.DataSource = Me.TypeInfoBindingSource
        Me.KryptonDataGridView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonDataGridView2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.KryptonDataGridView2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonDataGridView2.Name = "KryptonDataGridView2"
        Me.KryptonDataGridView2.Size = New System.Drawing.Size(631, 335)
        Me.KryptonDataGridView2.TabIndex = 0
        '
        'NombreDataGridViewTextBoxColumn
        '
        Me.NombreDataGridViewTextBoxColumn.DataPropertyName = "Nombre"
        Me.NombreDataGridViewTextBoxColumn.HeaderText = "Nombre"
        Me.NombreDataGridViewTextBoxColumn.Name = "NombreDataGridViewTextBoxColumn"
        '
        'CreadosDataGridViewTextBoxColumn
        '
        Me.CreadosDataGridViewTextBoxColumn.DataPropertyName = "Creados"
        Me.CreadosDataGridViewTextBoxColumn.HeaderText = "Creados"
        Me.CreadosDataGridViewTextBoxColumn.Name = "CreadosDataGridViewTextBoxColumn"
        '
        'TypeInfoBindingSource
        '
        Me.TypeInfoBindingSource.DataSource = GetType(Sydadex.Framework.General.ContadorInstancias.TypeInfo)
        '
        'TabLog
        '
        Me.TabLog.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.TabLog.Flags = 65534
        Me.TabLog.LastVisibleSet = True
        Me.TabLog.MinimumSize = New System.Drawing.Size(50, 50)
        Me.TabLog.Name = "TabLog"
        Me.TabLog.Size = New System.Drawing.Size(631, 335)
        Me.TabLog.Text = "Acciones"
        Me.TabLog.ToolTipTitle = "Page ToolTip"
        Me.TabLog.UniqueName = "D9691B491486478C2399F82CD5226222"
        '
        'Fecha
        '
        Me.Fecha.DataPropertyName = "Fecha"
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.Name = "Fecha"
        '
        'TableZippedSize
        '
        Me.TableZippedSize.DataPropertyName = "TableZippedSize"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N0"
        Me.TableZippedSize.DefaultCellStyle = DataGridViewCellStyle17
        Me.TableZippedSize.HeaderText = "TableZippedSize"
        Me.TableZippedSize.Name = "TableZippedSize"
        '
        'Duracion
        '
        Me.Duracion.DataPropertyName = "Duracion"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Duracion.DefaultCellStyle = DataGridViewCellStyle18
        Me.Duracion.HeaderText = "Duracion"
        Me.Duracion.Name = "Duracion"
        Me.Duracion.ReadOnly = True
        '
        'TablaCentralDataGridViewTextBoxColumn
        '
        Me.TablaCentralDataGridViewTextBoxColumn.DataPropertyName = "TablaCentral"
        Me.TablaCentralDataGridViewTextBoxColumn.HeaderText = "TablaCentral"
        Me.TablaCentralDataGridViewTextBoxColumn.Name = "TablaCentralDataGridViewTextBoxColumn"
        '
        'SQLDataGridViewTextBoxColumn
        '
        Me.SQLDataGridViewTextBoxColumn.DataPropertyName = "SQL"
        Me.SQLDataGridViewTextBoxColumn.HeaderText = "SQL"
        Me.SQLDataGridViewTextBoxColumn.Name = "SQLDataGridViewTextBoxColumn"
        '
        'RegistrosDataGridViewTextBoxColumn
        '
        Me.RegistrosDataGridViewTextBoxColumn.DataPropertyName = "Registros"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N0"
        Me.RegistrosDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle19
        Me.RegistrosDataGridViewTextBoxColumn.HeaderText = "Registros"
        Me.RegistrosDataGridViewTextBoxColumn.Name = "RegistrosDataGridViewTextBoxColumn"
        '
        'ErrorMessageDataGridViewTextBoxColumn
        '
        Me.ErrorMessageDataGridViewTextBoxColumn.DataPropertyName = "ErrorMessage"
        Me.ErrorMessageDataGridViewTextBoxColumn.HeaderText = "ErrorMessage"
        Me.ErrorMessageDataGridViewTextBoxColumn.Name = "ErrorMessageDataGridViewTextBoxColumn"
        '
        'frmAudit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.KryptonNavigator1)
        Me.Name = "frmAudit"
        Me.Size = New System.Drawing.Size(764, 337)
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.TabMemoria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMemoria.ResumeLayout(False)
        CType(Me.KryptonDataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MemorySnapShotBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabConsultas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabConsultas.ResumeLayout(False)
        CType(Me.dgConsultas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TareaQueryBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabCubos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCubos.ResumeLayout(False)
        CType(Me.dgCubos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TareaCuboBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabDescargas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDescargas.ResumeLayout(False)
        CType(Me.dgDescargas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogDescargasRepoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabInstancias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabInstancias.ResumeLayout(False)
        CType(Me.KryptonDataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeInfoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabLog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogEstrellaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents TabMemoria As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabInstancias As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonDataGridView1 As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents TimeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WorkingSetKbDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrivateMemoryKbDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MemorySnapShotBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KryptonDataGridView2 As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents NombreDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreadosDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TypeInfoBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TabLog As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents TabConsultas As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents dgConsultas As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents TareaQueryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TabCubos As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents dgCubos As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents TareaCuboBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ImagenStatusDataGridViewImageColumn As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents NombreDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RegistrosActuales As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RegistrosIniciales As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaInicioDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DuracionDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LogEstrellaBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TablaCentralDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SQLDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RegistrosDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TableZippedSize As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ErrorMessageDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Duracion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaInicioDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Registros As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RegistrosInicialesDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DuracionDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabDescargas As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents LogDescargasRepoBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents dgDescargas As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents FechaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RegistroPadreDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumTablasDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RegistrosDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DatasetSizeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DuracionDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
