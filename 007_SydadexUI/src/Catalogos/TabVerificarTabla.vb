' Compares the fields a catalog table declares with the fields of the matching real table on the
' server, and lists both in the tabCampos grid with a status message per row. Cargar fills the
' grid and sets the table's and each field's Estado. It enables the sync button only when
' mismatches were found against a readable real table, and sets the warning text. The sync button
' runs the stored table's SincronizarCampos and then calls Cargar again, so the grid shows the
' state after syncing. The Aviso property keeps the info panel's visibility tied to whether the
' warning text is empty.
Imports Sydadex.BI.Core
Imports Sydadex.BI
Imports Sydadex.BI.Catalogos

Namespace Catalogos
<Comun.attBingoForm(TiposBase.TablaReal, "Verificar tabla", "Desde este formulario puede verificar si la definición de la tabla está sincronizada con el servidor.")>
Friend Class TabVerificarTabla

    ''' <summary>
    ''' Table from the last Cargar call; the sync button handler needs it to sync and reload.
    ''' </summary>
    Private Tabla As Sydadex.BI.Catalogos.Tabla

    Sub New()
        InitializeComponent()
        ' Going through the Aviso setter with Nothing hides the info panel until Cargar sets a
        ' message.
        Me.Aviso = Nothing
    End Sub

    ''' <summary>
    ''' Grid columns: 0 field name, 1 declared type, 2 real type, 3 status message.
    ''' </summary>
    Public Sub Cargar(tab As Sydadex.BI.Catalogos.Tabla)
        Me.Tabla = tab

        ' hayError is only set inside the blocks that run when sincronizado is True, so errors
        ' always mean a real table was read.
        Dim hayError As Boolean = False
        Dim sincronizado As Boolean = False
        Me.tabCampos.Clear()
        ' With no table or no server, the grid stays empty, both flags stay False and the button
        ' ends up disabled.
        If tab IsNot Nothing AndAlso tab.Tablas.Catalogo.Servidor IsNot Nothing Then
            Dim real As Sydadex.BI.Recursos.TablaReal = tab.TablaReal

            Dim tecno As Sydadex.BI.Recursos.Tecnologia = tab.Tablas.Catalogo.Servidor.Tecnologia
            ' Estado starts as Correcta and later checks overwrite it, so the last failing check
            ' decides the final value.
            tab.Estado = Sydadex.BI.Catalogos.TiposEstadoTabla.Correcta

            If real Is Nothing Or tecno Is Nothing Then
                tab.Estado = Sydadex.BI.Catalogos.TiposEstadoTabla.NoExiste
            Else
                real.OlvidarCampos()
                If real.CamposReales.Count = 0 Then tab.Estado = Sydadex.BI.Catalogos.TiposEstadoTabla.NoExiste

                ' From here on, real and tecno are both non-null, so the loops below may use real.
                sincronizado = True
            End If

            For Each c As Sydadex.BI.Catalogos.Campo In tab.Campos
                Dim f As DataRow = tabCampos.NewRow

                f(0) = c.Nombre
                If c.TipoDato IsNot Nothing Then f(1) = c.TipoDatoDBCompleto

                If sincronizado Then
                    ' The real field is matched by the declared field's name.
                    Dim rc As Sydadex.BI.Recursos.CampoReal = real.BuscarCampo(c.Nombre)
                    If rc IsNot Nothing AndAlso rc.TipoDato IsNot Nothing Then f(2) = rc.TipoDatoDBCompleto

                    If rc Is Nothing Then 'No existe el campo
                        hayError = True
                        f(3) = "El campo no existe en base de datos"
                        tab.Estado = Sydadex.BI.Catalogos.TiposEstadoTabla.CamposDesincronizados
                        c.Estado = TiposEstadoCampo.NoExiste

                    ElseIf c.TipoDato Is Nothing Then 'No tiene tipo asignado
                        hayError = True
                        f(3) = "El campo no tiene tipo asignado"
                        tab.Estado = Sydadex.BI.Catalogos.TiposEstadoTabla.CamposDesincronizados
                        c.Estado = TiposEstadoCampo.TipoDesincronizado
                    ElseIf c.TipoDato Is rc.TipoDato And c.CharLongitud = rc.CharLongitud And c.Precision = rc.NumericPrecision And c.Escala = rc.NumericEscala And c.EsPK = rc.EsPK Then
                        Me.btnSincronizarCampos.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.True
                        f(3) = "OK"
                        c.Estado = TiposEstadoCampo.Correcto
                    Else
                        hayError = True
                        f(3) = "El tipo de dato de no coincide con el de la base de datos"
                        c.Estado = TiposEstadoCampo.TipoDesincronizado
                        tab.Estado = Sydadex.BI.Catalogos.TiposEstadoTabla.CamposDesincronizados
                    End If
                End If

                Me.tabCampos.Rows.Add(f)
            Next

            ' This second pass adds a row for each real field with no declared counterpart. These
            ' rows leave column 1 empty because no declared type exists.
            If sincronizado Then
                For Each cr As Sydadex.BI.Recursos.CampoReal In real.CamposReales
                    If tab.BuscarCampo(cr) Is Nothing Then
                        hayError = True
                        Dim f As DataRow = tabCampos.NewRow
                        f(0) = cr.Nombre
                        If cr.TipoDato IsNot Nothing Then f(2) = cr.TipoDato.Nombre
                        f(3) = "El campo " & cr.Nombre & " no está importado."
                        tab.Estado = Sydadex.BI.Catalogos.TiposEstadoTabla.CamposDesincronizados
                        Me.tabCampos.Rows.Add(f)
                    End If
                Next
            End If
        End If

        ' For example, a mismatch found against a readable real table gives True. A clean
        ' comparison, or a missing table or technology, gives False.
        Me.btnSincronizarCampos.Enabled = If(hayError And sincronizado, ComponentFactory.Krypton.Toolkit.ButtonEnabled.True, ComponentFactory.Krypton.Toolkit.ButtonEnabled.False)

        ' With no table there is no warning. Otherwise the warnings are checked in this order:
        ' database, table, unreadable fields, mismatch. An empty string hides the panel.
        If tab Is Nothing Then
            Me.Aviso = String.Empty
        ElseIf tab.DatabaseReal Is Nothing Then
            Me.Aviso = String.Format("No se ha encontrado la base de datos en el proveedor de datos ({0}).", tab.NombreDatabaseReal)
        ElseIf tab.TablaReal Is Nothing Then
            Me.Aviso = String.Format("No se ha encontrado la tabla en el proveedor de datos ({0}.{1}).", tab.Esquema, tab.NombreTabla)
        ElseIf Not tab.TablaReal.TieneHijos Then
            Me.Aviso = "No se han podido leer los campos de la tablas en el proveedor de datos"
        ElseIf hayError = True Then
            Me.Aviso = "La estructura de la tabla no coincide con la estructura real en la base de datos."
        Else
            Me.Aviso = String.Empty
        End If
    End Sub

    Public Property Aviso As String
        Get
            Return Me.txtAviso.Text
        End Get
        Set(value As String)
            ' Nothing and an empty string both hide the panel, and any other text shows it.
            Me.panelInfoCampos.Visible = Not String.IsNullOrEmpty(value)
            Me.txtAviso.Text = value
        End Set
    End Property

    Private Sub btnSincronizarCampos_Click(sender As Object, e As EventArgs) Handles btnSincronizarCampos.Click
        Try
            If Me.Tabla IsNot Nothing Then
                Me.Tabla.SincronizarCampos()
                Comun.Box.MensajeInfo("Campos sincronizados.")

                ' Reloading rebuilds the grid and recomputes every Estado after the sync.
                Me.Cargar(Me.Tabla)
            End If
        Catch ex As Exception
            Comun.Box.MensajeCritico("Error imprevisto al sincronizar los campos.", ex)
        End Try
    End Sub
End Class
End Namespace
